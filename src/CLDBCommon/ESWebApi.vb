Imports Newtonsoft.Json.Linq

Namespace CLDBCommon
    ''' <summary>
    ''' A web API: URL (with {path} parameters), method, headers and query parameters, the request
    ''' body and a sample response as JSON, and the tables and values parsed from both.
    ''' </summary>
    Public Class ESWebApi
        Inherits ESStdDef
        Public ApiUrl As String = ""
        Public Method As String = "POST"
        Public RequestData As String = ""
        Public ResponseData As String = ""
        Public IsDataSource As Integer
        Public RequestTabs As New ESWebApiTabs
        Public ResponseTabs As New ESWebApiTabs
        Public RequestHeaders As ESWebApiTab
        Public RequestQueryParams As ESWebApiTab
        Public PathParams As ESWebApiTab

        ''' <summary>The last error (ErrNumber, ErrDescription) for the error reporter.</summary>
        Public ReadOnly Property ErrInfo As Object
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' Parses json (the request body when isRequest, else the response) into its tables: every
        ''' JSON object or array of objects becomes a table at its path, every plain value a value
        ''' of that table ("data.items.name"); the top table is "$", its values keep their names
        ''' ("code"). Settings of values that stay are kept. False with ErrDescription when the text
        ''' is no JSON.
        ''' </summary>
        Public Function JsonValueTraverse(ByVal json As String, ByVal isRequest As Boolean) As Boolean
            ErrNumber = 0 : ErrDescription = ""
            Dim tabs As ESWebApiTabs = If(isRequest, RequestTabs, ResponseTabs)
            Dim newTabs As New ESWebApiTabs
            Try
                If Not String.IsNullOrWhiteSpace(json) Then Walk(JToken.Parse(json), "$", CESEnum_WebApiTabType.Simple, tabs, newTabs, isRequest)
            Catch ex As Exception
                ErrNumber = -1 : ErrDescription = ex.Message
                Return False
            End Try
            tabs.Clear() : tabs.AddRange(newTabs)
            If isRequest Then RequestData = json Else ResponseData = json
            Return True
        End Function

        Private Shared Sub Walk(ByVal tok As JToken, ByVal path As String, ByVal tabType As CESEnum_WebApiTabType, ByVal old As ESWebApiTabs, ByVal tabs As ESWebApiTabs, ByVal isRequest As Boolean)
            If tok.Type = JTokenType.Array Then
                For Each item As JToken In tok
                    If item.Type = JTokenType.Object Then Walk(item, path, CESEnum_WebApiTabType.List, old, tabs, isRequest)
                Next
                Return
            End If
            If tok.Type <> JTokenType.Object Then Return
            Dim tab As ESWebApiTab = tabs.GetTabByPath(path)
            If tab Is Nothing Then
                Dim was As ESWebApiTab = old.GetTabByPath(path)
                tab = New ESWebApiTab(path, tabType) With {.IsRequest = isRequest}
                If path = "$" Then tab.TabName = If(isRequest, "request", "response")
                If was IsNot Nothing Then tab.ApiTId = was.ApiTId : tab.DtId = was.DtId : tab.TabName = was.TabName
                tabs.Add(tab)
            End If
            For Each p As JProperty In CType(tok, JObject).Properties
                Dim fp As String = If(path = "$", p.Name, path & "." & p.Name)
                If p.Value.Type = JTokenType.Object OrElse p.Value.Type = JTokenType.Array Then
                    Walk(p.Value, fp, CESEnum_WebApiTabType.Simple, old, tabs, isRequest)
                ElseIf tab.Flds.GetFldByPath(fp) Is Nothing Then
                    Dim wasTab As ESWebApiTab = old.GetTabByFldPath(fp)
                    Dim f As ESWebApiFld = If(wasTab Is Nothing, New ESWebApiFld(fp), wasTab.Flds.GetFldByPath(fp))
                    If isRequest AndAlso f.DefaultVal = "" Then f.DefaultVal = CStr(CType(p.Value, JValue).Value & "")
                    tab.Flds.Add(f)
                End If
            Next
        End Sub

        ''' <summary>Parses the stored request (or response) JSON again, keeping the settings of the values at the given paths.</summary>
        Public Function RefreshJson(ByVal fldPaths As List(Of String), ByVal isRequest As Boolean) As Boolean
            Return JsonValueTraverse(If(isRequest, RequestData, ResponseData), isRequest)
        End Function
    End Class
End Namespace
