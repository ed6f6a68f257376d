' Turns tree node id paths into query state. A node id path is a "|"-separated chain of node keys
' with the current node last, and TvNodeKey.ParseNodeKey decodes each segment into a node type and
' a value. BuildFilterConditions fills a dataStateSet with the current node's type and key and
' with an XML <conds> string. That string is built either from field/value pairs in a data-folder
' key or from a year or year:month date range taken from ancestor nodes. LoadFilterText fills the
' same object with saved filter text read through cDataFilterRepo, and GetNodeTypeKey is a
' standalone lookup.
Option Compare Text
Option Strict Off
Option Explicit On

Imports ESCore3

Namespace ObtaTor
Public Class DataKey
	
	''' <summary>
	''' Maps a tree node type to a short key, and several types share one key: both mail types give
	''' "mail" and the whole notice family gives "folder". Any type not listed, DataFolder included,
	''' falls to "folder".
	''' </summary>
	Friend Shared Function GetNodeTypeKey(cesTvType As CESEnum_DataTvType) As String
		Select Case cesTvType
			Case CESEnum_DataTvType.TodoRoot
				GetNodeTypeKey = "todo"
			Case CESEnum_DataTvType.Todo
				GetNodeTypeKey = "mail"
			Case CESEnum_DataTvType.DoneRoot
				GetNodeTypeKey = "done"
			Case CESEnum_DataTvType.Done
				GetNodeTypeKey = "mail"
			Case CESEnum_DataTvType.Hanging
				GetNodeTypeKey = "folder"
			Case CESEnum_DataTvType.Folder
				GetNodeTypeKey = "folder"
			Case CESEnum_DataTvType.TmpRW
				GetNodeTypeKey = "tmp"
			Case CESEnum_DataTvType.TmpRWC
				GetNodeTypeKey = "tmp"
			Case CESEnum_DataTvType.TmpRO
				GetNodeTypeKey = "table"
			Case CESEnum_DataTvType.TmpWO
				GetNodeTypeKey = "tmp"
			Case CESEnum_DataTvType.Qry
				GetNodeTypeKey = "qry"
			Case CESEnum_DataTvType.View
				GetNodeTypeKey = "view"
			Case CESEnum_DataTvType.RecentUse
				GetNodeTypeKey = "tmp"
			Case CESEnum_DataTvType.Navagition
				GetNodeTypeKey = "nav"
			Case CESEnum_DataTvType.NoticeRoot, CESEnum_DataTvType.Notice, CESEnum_DataTvType.TmpNotice, CESEnum_DataTvType.ValidNotice, CESEnum_DataTvType.ExpiredNotice
				GetNodeTypeKey = "folder"
			Case CESEnum_DataTvType.Tmp
				GetNodeTypeKey = "tmp"
			Case CESEnum_DataTvType.TmpWord
				GetNodeTypeKey = "word"
			Case CESEnum_DataTvType.DashBoard
				GetNodeTypeKey = "dashboard"
			Case Else
				GetNodeTypeKey = "folder"
		End Select
	End Function
	
	''' <summary>
	''' Expects nodeIdPath to contain at least one "|", and the segment after the last one is the
	''' current node. cesTvType picks the branch below, while st.NodeType comes from the parsed
	''' segment, so the two can differ.
	''' </summary>
	Friend Shared Sub BuildFilterConditions(nodeIdPath As String, ByVal cesTvType As CESEnum_DataTvType, ByRef st As dataStateSet)
		Dim values() As String
		Dim keys() As String
		Dim nPath As String
		Dim idPath As String
		Dim i As Integer
		Dim iPt As Integer
		Dim nodeType As CESEnum_DataTvType, actType As CESEnum_DataTvType
		Dim ic As Integer
		Dim condNode As Xml.XmlElement
		Dim condsNode As Xml.XmlElement
		Dim xdoc As Xml.XmlDocument
		Dim fldPath As String
		Dim fldValues As String
		
		
		Dim vAddVal As String = String.Empty
		iPt = InStrRev(nodeIdPath, "|", -1, CompareMethod.Text)
		
		
		actType = cesTvType
		
		' iPt is the position of the last "|", so Right takes the current node's segment and the
		' Left below takes everything before it.
		nPath = Right(nodeIdPath, Len(nodeIdPath) - iPt)
		TvNodeKey.ParseNodeKey(nPath, nodeType, vAddVal)
		st.NodeType = nodeType
		st.NodeKey = vAddVal
		
		'条件
		xdoc = New Xml.XmlDocument
		condsNode = xdoc.CreateElement("conds")
		fldValues = ""
		idPath = Left(nodeIdPath, iPt - 1)
		
		If actType = CESEnum_DataTvType.DataFolder Then 
			'只分析第一层
			TvNodeKey.ParseNodeKey(idPath, nodeType, vAddVal)
			' The whole prefix before the current node is parsed as one key. Its value splits at
			' the first ":" into comma-separated field names and values joined by
			' treeNodeConst.cstSplit.
			iPt = InStr(vAddVal, ":")
			fldPath = Mid(vAddVal, 1, iPt - 1)
			fldValues = Mid(vAddVal, iPt + 1)
			values = Split(fldPath, ",")
			keys = Split(fldValues, treeNodeConst.cstSplit)
			
			' Adds one equality condition per field name, paired by index with the value list, so
			' there must be at least as many values as names. For example, names "a,b" with two
			' values give two <cond op="="> elements.
			ic = UBound(values) + 1
			For i = 0 To ic - 1
				idPath = keys(i)
				nPath = values(i)
				
				condNode = xdoc.CreateElement("cond")
				condsNode.AppendChild(condNode)
				With condNode
					.SetAttribute("f", nPath)
					.SetAttribute("op", "=")
					.SetAttribute("v", idPath)
				End With
			Next 
			
		Else
			values = Split(nodeIdPath, "|", -1, CompareMethod.Text)
			ic = UBound(values)
			' ic is the index of the current node, so the loop walks the ancestors from the
			' nearest back to index 0. For each one it prepends the part of the value before ":",
			' joining parts with ":". Ancestors whose values start "Y:" and "M:" produce "Y:M".
			For i = ic - 1 To 0 Step -1
				 
				nPath = values(i)
				
				TvNodeKey.ParseNodeKey(nPath, nodeType, vAddVal)
				iPt = InStr(vAddVal, ":")
				idPath = Mid(vAddVal, 1, iPt - 1)
				
				fldValues = idPath & IIf(fldValues = "", "", ":") & fldValues
				 
			Next 
			
			Dim cd0 As Date, cd1 As Date
			' Both bounds start at Date's default value and are then overwritten by getDateScope.
			cd0 = Nothing
			cd1 = Nothing
			Call getDateScope(fldValues, cd0, cd1)
			
			' Done items filter on the completion date column and every other type filters on the
			' fill date, each with an inclusive >= / <= pair. Under Option Strict Off the Date
			' values become attribute text by implicit conversion.
			If cesTvType = CESEnum_DataTvType.Done Then
				
				condNode = xdoc.CreateElement("cond")
				condsNode.AppendChild(condNode)
				With condNode
					.SetAttribute("f", "wi.comDate")
					.SetAttribute("op", ">=")
					.SetAttribute("v", cd0)
				End With
				
				condNode = xdoc.CreateElement("cond")
				condsNode.AppendChild(condNode)
				With condNode
					.SetAttribute("f", "wi.comDate")
					.SetAttribute("op", "<=")
					.SetAttribute("v", cd1)
				End With
				
			Else
				
				condNode = xdoc.CreateElement("cond")
				condsNode.AppendChild(condNode)
				With condNode
					.SetAttribute("f", "rep.filldate")
					.SetAttribute("op", ">=")
					.SetAttribute("v", cd0)
				End With
				
				condNode = xdoc.CreateElement("cond")
				condsNode.AppendChild(condNode)
				With condNode
					.SetAttribute("f", "rep.filldate")
					.SetAttribute("op", "<=")
					.SetAttribute("v", cd1)
				End With
				
			End If
			
		End If
		' Conditions receives the <conds> element's XML, or an empty string when no condition was
		' added.
		If condsNode.HasChildNodes Then
			st.Conditions = condsNode.OuterXml
		Else
			st.Conditions = ""
		End If
		
		
	End Sub
	
	''' <summary>
	''' Reads "Y" or "Y:M" and returns the inclusive range covering that year or month, ending one
	''' second before the next period starts. For month 2 the range runs from day 1 at 00:00:00 to
	''' 23:59:59 on day 28, or day 29 in a leap year. Parts are converted to Integer implicitly, so
	''' non-numeric text raises a cast error.
	''' </summary>
	Private Shared Sub getDateScope(fmtDate As String, ByRef st As DateTime, ByRef ed As DateTime)
		Dim y As Integer
		Dim m As Integer
		If InStr(fmtDate, ":") > 0 Then
			y = Mid(fmtDate, 1, InStr(fmtDate, ":") - 1)
			m = Mid(fmtDate, InStr(fmtDate, ":") + 1)
			st = DateSerial(y, m, 1)
			ed = DateAdd("s", -1, DateAdd("m", 1, st))
		Else
			y = fmtDate
			st = DateSerial(y, 1, 1)
			ed = DateAdd("s", -1, DateAdd("yyyy", 1, st))
		End If
	End Sub
	
	''' <summary>
	''' Splits nodeIdPath at its first "|". The text after it is parsed into st's node type and key,
	''' and the text before it must end in ":" plus the numeric filter id. Parsing runs before On
	''' Error is set, so a malformed path raises to the caller. Repository failures are instead
	''' reported through ErrorControl.EchoError and leave st.Filters empty. st is a class instance,
	''' so its changes are seen by the caller even though it is passed ByVal.
	''' </summary>
	Friend Shared Sub LoadFilterText(nodeIdPath As String, ByVal st As dataStateSet)
		Dim i As Integer
		Dim fid As Integer
		Dim fltsRepo As cDataFilterRepo
		Dim flts As String
		Dim nFr As String
		Dim fullPath As String
		Dim cesTvType As CESEnum_DataTvType
		Dim vAddVal As String = String.Empty
		i = InStr(1, nodeIdPath, "|", CompareMethod.Text)
		nFr = Mid(nodeIdPath, i + 1)
		fullPath = Mid(nodeIdPath, 1, i - 1)
		
		TvNodeKey.ParseNodeKey(nFr, cesTvType, vAddVal)
		st.NodeKey = vAddVal
		st.NodeType = cesTvType
		
		i = 0
		i = InStr(1, fullPath, ":", CompareMethod.Text)
		fid = CLng(Mid(fullPath, i + 1))
		fltsRepo = New cDataFilterRepo
		
		On Error GoTo ErrHand
		fltsRepo.Connect(SessionContext.ConnState, "", "")
		flts = fltsRepo.GetFilters(fid)
		' The repository reports failure through ErrNumber rather than by throwing, so it is
		' re-raised here to reach the handler.
		If fltsRepo.ErrNumber <> 0 Then
			Err.Raise(fltsRepo.ErrNumber, , fltsRepo.ErrDescription)
		End If
		
		st.Filters = flts
		
' Both the normal path and the error path end here, which releases the repository reference.
ExitHere:
		fltsRepo = Nothing
		Exit Sub
		
ErrHand: 
		st.Filters = ""
		Call ErrorControl.EchoError(Err.Number, Err.Description, "", True, 0)
		Resume ExitHere
		
	End Sub
	
	
End Class
End Namespace
