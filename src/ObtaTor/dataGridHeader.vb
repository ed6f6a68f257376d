' Records where the system columns of a grid's result set sit, so rows can be read by position and
' those columns hidden. Each Integer field holds a 1-based column position, with 0 meaning the
' column was not found. ResetColumnIndexes clears them all, and MapColumnIndexes fills them from
' either an IESRecordset or a DataTable. Call the reset before mapping a new result set, because
' mapping writes only the columns it finds and leaves the other fields as they were. Because this
' is a Structure, positions are stored in whichever copy the method is called on.
Option Compare Text
Option Strict Off
Option Explicit On

Imports CLDBCommon
Imports ESCore3

Namespace ObtaTor
Public Structure dataGridHeader
	'主要行列ID，用于定位依循
	Public rcId As Integer
	''' <summary>
	''' Like rcId, each field below holds the 1-based position of the matching underscore-prefixed
	''' column, or 0 when that column is absent.
	''' </summary>
	Public lstFiller As Integer
	Public wiId As Integer
	Public lockState As Integer
	Public dlDate As Integer
	'表状态
	Public state1 As Integer
	Public canUpdate As Integer
	Public CanDelete As Integer
	Public canExport As Integer
	Public canPrint As Integer
	Public isFirst As Integer
	Public noticeState As Integer
	Public canLock As Integer
	Public canUnlock As Integer
	Public lockDeleteState As Integer
	''' <summary>
	''' Rn and Cn are set from the columns named _rn and _cn.
	''' </summary>
	Public Rn As Integer
	Public Cn As Integer
	Public canWatchWfProc As Integer
	Public canPrintDeal As Integer
	Public canPrintRead As Integer
	Public read As Integer
	Public tId As Integer
	Public canReturn As Integer
	Public saveRetData As Integer
	Public todoUserCanDel As Integer
	Public procState As Integer
	
	''' <summary>
	''' Sets every position back to 0, the value that means absent.
	''' </summary>
	Friend Sub ResetColumnIndexes()
		rcId = 0
		lstFiller = 0
		wiId = 0
		lockState = 0
		lockDeleteState = 0
		dlDate = 0
		state1 = 0
		canUpdate = 0
		CanDelete = 0
		canExport = 0
		canPrint = 0
		isFirst = 0
		noticeState = 0
		canLock = 0
		canUnlock = 0
		Rn = 0
		Cn = 0
		
		canWatchWfProc = 0
		canPrintDeal = 0
		canPrintRead = 0
		read = 0
		tId = 0
		canReturn = 0
		saveRetData = 0
		todoUserCanDel = 0
		
		procState = 0
	End Sub
	
	''' <summary>
	''' Walks the fields in order. When a name matches a known system column case-insensitively and
	''' setMem is true, it stores the 1-based position i (field index i-1) in the matching member.
	''' The returned list covers every column to hide: the stored system columns, the recognised
	''' ones without a member (_rownum, _credate, _comdate, _canwatchwfproc1, filldate, lstfilldate,
	''' printtime), and any column named in c. With setMem false only the list is built and no
	''' member changes.
	''' </summary>
	Friend Function MapColumnIndexes(ByRef rs As IESRecordset, Optional c As String = "", Optional setMem As Boolean = True) As String
		Dim i As Integer
		Dim fldCount As Integer
		Dim s As String
		Dim fldName As String
		Dim isSys As Boolean
		fldCount = rs.fieldCount
		s = ""
		' For example, fields _rcid, name and _upd with an empty c set rcId=1 and canUpdate=3, and
		' pass positions 1 and 3 to AppItemToList.
		For i = 1 To fldCount
			isSys = False
			fldName = rs.fieldName(i - 1).ToLower()
			If fldName = "_rcid" Then
				If setMem Then rcId = i
				isSys = True
			ElseIf fldName = "_lstfiller" Then
				If setMem Then lstFiller = i
				isSys = True
			ElseIf fldName = "_wiid" Then 
				If setMem Then wiId = i
				isSys = True
			ElseIf fldName = "_lockstate" Then 
				If setMem Then lockState = i
				isSys = True
			ElseIf fldName = "_dldate" Then 
				If setMem Then dlDate = i
				isSys = True
			ElseIf fldName = "_state1" Then 
				If setMem Then state1 = i
				isSys = True
			ElseIf fldName = "_upd" Then 
				If setMem Then canUpdate = i
				isSys = True
			ElseIf fldName = "_del" Then 
				If setMem Then CanDelete = i
				isSys = True
			ElseIf fldName = "_exp" Then 
				If setMem Then canExport = i
				isSys = True
			ElseIf fldName = "_prt" Then 
				If setMem Then canPrint = i
				isSys = True
			ElseIf fldName = "_first" Then 
				If setMem Then isFirst = i
				isSys = True
			ElseIf fldName = "_noticestate" Then 
				If setMem Then noticeState = i
				isSys = True
			ElseIf fldName = "_lock" Then 
				If setMem Then canLock = i
				isSys = True
			ElseIf fldName = "_unlock" Then 
				If setMem Then canUnlock = i
				isSys = True
			ElseIf fldName = "_rownum" Then 
				isSys = True
			ElseIf fldName = "_credate" Then 
				isSys = True
			ElseIf fldName = "_comdate" Then 
				isSys = True
			ElseIf fldName = "_rn" Then 
				If setMem Then Rn = i
				isSys = True
			ElseIf fldName = "_cn" Then 
				If setMem Then Cn = i
				isSys = True
			ElseIf fldName = "_lockdeletestate" Then
				If setMem Then lockDeleteState = i
				isSys = True
			ElseIf fldName = "_canwatchwfproc" Then 
				If setMem Then canWatchWfProc = i
				isSys = True
			ElseIf fldName = "_canwatchwfproc1" Then 
				isSys = True
			ElseIf fldName = "_dealprt" Then 
				If setMem Then canPrintDeal = i
				isSys = True
			ElseIf fldName = "_readprt" Then 
				If setMem Then canPrintRead = i
				isSys = True
			ElseIf fldName = "_read" Then 
				If setMem Then read = i
				isSys = True
			ElseIf fldName = "_tid" Then 
				If setMem Then tId = i
				isSys = True
			ElseIf fldName = "_canreturn" Then 
				If setMem Then canReturn = i
				isSys = True
			ElseIf fldName = "_saveretdata" Then 
				If setMem Then saveRetData = i
				isSys = True
			ElseIf fldName = "_procstate" Then 
				If setMem Then procState = i
				isSys = True
			ElseIf fldName = "filldate" Then 
				'日报表需要：当前日期，让我们去掉
				isSys = True
			ElseIf fldName = "lstfilldate" Then 
				'日报表需要：最后保存日期，让我们去掉
				isSys = True
			ElseIf fldName = "printtime" Then 
				'打印时间，让我们去掉
				isSys = True
			ElseIf fldName = "_todousercandel" Then 
				If setMem Then todoUserCanDel = i
				isSys = True
			ElseIf InStr(1, "," & c.ToLower() & ",", "," & rs.fieldName(i - 1).ToLower() & ",", CompareMethod.Text) > 0 Then 
				'指定的可见的隐藏列（如关联自动取数 上报值），可以显示
				isSys = True
			End If
			' Positions go to PubFunc.AppItemToList in ascending column order with a ","
			' separator.
			If isSys Then 
				Call PubFunc.AppItemToList(i, s, ",", False) 
			End If
		Next 
		
		MapColumnIndexes = s
	End Function
	''' <summary>
	''' Applies the same mapping to a DataTable, reading names from dt.Columns. The c check here
	''' does not lowercase names and relies on CompareMethod.Text to ignore case.
	''' </summary>
	Friend Function MapColumnIndexes(ByVal dt As System.Data.DataTable, Optional c As String = "", Optional setMem As Boolean = True) As String
		Dim i As Integer
		Dim fldCount As Integer
		Dim s As String
		Dim fldName As String
		Dim isSys As Boolean
		fldCount = dt.Columns.Count
		s = ""
		For i = 1 To fldCount
			isSys = False
			fldName = dt.Columns(i - 1).ColumnName.ToLower()
			If fldName = "_rcid" Then
				If setMem Then rcId = i
				isSys = True
			ElseIf fldName = "_lstfiller" Then
				If setMem Then lstFiller = i
				isSys = True
			ElseIf fldName = "_wiid" Then 
				If setMem Then wiId = i
				isSys = True
			ElseIf fldName = "_lockstate" Then 
				If setMem Then lockState = i
				isSys = True
			ElseIf fldName = "_dldate" Then 
				If setMem Then dlDate = i
				isSys = True
			ElseIf fldName = "_state1" Then 
				If setMem Then state1 = i
				isSys = True
			ElseIf fldName = "_upd" Then 
				If setMem Then canUpdate = i
				isSys = True
			ElseIf fldName = "_del" Then 
				If setMem Then CanDelete = i
				isSys = True
			ElseIf fldName = "_exp" Then 
				If setMem Then canExport = i
				isSys = True
			ElseIf fldName = "_prt" Then 
				If setMem Then canPrint = i
				isSys = True
			ElseIf fldName = "_first" Then 
				If setMem Then isFirst = i
				isSys = True
			ElseIf fldName = "_noticestate" Then 
				If setMem Then noticeState = i
				isSys = True
			ElseIf fldName = "_lock" Then 
				If setMem Then canLock = i
				isSys = True
			ElseIf fldName = "_unlock" Then 
				If setMem Then canUnlock = i
				isSys = True
			ElseIf fldName = "_rownum" Then 
				isSys = True
			ElseIf fldName = "_credate" Then 
				isSys = True
			ElseIf fldName = "_comdate" Then 
				isSys = True
			ElseIf fldName = "_rn" Then 
				If setMem Then Rn = i
				isSys = True
			ElseIf fldName = "_cn" Then 
				If setMem Then Cn = i
				isSys = True
			ElseIf fldName = "_lockdeletestate" Then
				If setMem Then lockDeleteState = i
				isSys = True
			ElseIf fldName = "_canwatchwfproc" Then 
				If setMem Then canWatchWfProc = i
				isSys = True
			ElseIf fldName = "_canwatchwfproc1" Then 
				isSys = True
			ElseIf fldName = "_dealprt" Then 
				If setMem Then canPrintDeal = i
				isSys = True
			ElseIf fldName = "_readprt" Then 
				If setMem Then canPrintRead = i
				isSys = True
			ElseIf fldName = "_read" Then 
				If setMem Then read = i
				isSys = True
			ElseIf fldName = "_tid" Then 
				If setMem Then tId = i
				isSys = True
			ElseIf fldName = "_canreturn" Then 
				If setMem Then canReturn = i
				isSys = True
			ElseIf fldName = "_saveretdata" Then 
				If setMem Then saveRetData = i
				isSys = True
			ElseIf fldName = "filldate" Then 
				'日报表需要：当前日期，让我们去掉
				isSys = True
			ElseIf fldName = "lstfilldate" Then 
				'日报表需要：最后保存日期，让我们去掉
				isSys = True
			ElseIf fldName = "printtime" Then 
				'打印时间，让我们去掉
				isSys = True
			ElseIf InStr(1, "," & c & ",", "," & dt.Columns(i - 1).ColumnName & ",", CompareMethod.Text) > 0 Then 
				'指定的可见的隐藏列（如关联自动取数 上报值），可以显示
				isSys = True
			End If
			If isSys Then 
				Call PubFunc.AppItemToList(i, s, ",", False) 
			End If
		Next 
		
		MapColumnIndexes = s
	End Function

End Structure
End Namespace
