Imports Newtonsoft.Json.Linq

Namespace CLDBCommon
    ''' <summary>Reads, saves and calls web APIs (kept in es_std under their own type).</summary>
    Public Class ESWebApiRepo
        Inherits ESStdRepoBase
        Friend Const WebApiType As Integer = 100

        Public ReadOnly Property ErrInfo As Object
            Get
                Return Me
            End Get
        End Property

        Public Function GetOne(ByVal name As String) As ESWebApi
            Return LoadDef(Of ESWebApi)(WebApiType, name)
        End Function

        Public Function Add(ByVal api As ESWebApi, Optional ByVal isCopy As Boolean = False) As Boolean
            Return SaveDef(api, WebApiType, True)
        End Function

        Public Function Update(ByVal api As ESWebApi) As Boolean
            Return SaveDef(api, WebApiType, False)
        End Function

        Public Function CheckUnique(ByVal api As ESWebApi, ByRef info As String) As Boolean
            Return IsUnique(api, WebApiType, info)
        End Function

        ''' <summary>
        ''' Calls the named web API: its URL with the path parameters put in and the query parameters
        ''' added, its method and headers, and (except for GET and HEAD) the request body, each value
        ''' at its default. Gives the message to show: the response text, prefixed by the error when
        ''' the call fails or the success-code value of the response does not match.
        ''' </summary>
        Public Function Execute(ByVal name As String) As String
            Dim api As ESWebApi = GetOne(name)
            If api Is Nothing Then Return ErrDescription
            Try
                Dim url As String = api.ApiUrl
                If api.PathParams IsNot Nothing Then
                    For Each f As ESWebApiFld In api.PathParams.Flds
                        url = url.Replace(f.FldName, Uri.EscapeDataString(f.DefaultVal))
                    Next
                End If
                If api.RequestQueryParams IsNot Nothing AndAlso api.RequestQueryParams.Flds.Count > 0 Then
                    url &= If(url.Contains("?"), "&", "?") & String.Join("&", api.RequestQueryParams.Flds.Select(Function(f) Uri.EscapeDataString(f.FldName) & "=" & Uri.EscapeDataString(f.DefaultVal)))
                End If
                Dim req As Net.HttpWebRequest = CType(Net.WebRequest.Create(url), Net.HttpWebRequest)
                req.Method = If(String.IsNullOrEmpty(api.Method), "POST", api.Method.ToUpperInvariant)
                req.ContentType = "application/json; charset=utf-8"
                If api.RequestHeaders IsNot Nothing Then
                    For Each f As ESWebApiFld In api.RequestHeaders.Flds
                        If String.Equals(f.FldName, "Content-Type", StringComparison.OrdinalIgnoreCase) Then req.ContentType = f.DefaultVal Else req.Headers(f.FldName) = f.DefaultVal
                    Next
                End If
                If req.Method <> "GET" AndAlso req.Method <> "HEAD" Then
                    Dim body() As Byte = Text.Encoding.UTF8.GetBytes(RequestBody(api))
                    req.ContentLength = body.Length
                    Using st = req.GetRequestStream : st.Write(body, 0, body.Length) : End Using
                End If
                Dim respText As String, status As Integer
                Try
                    Using resp = CType(req.GetResponse, Net.HttpWebResponse), rd As New IO.StreamReader(resp.GetResponseStream)
                        status = resp.StatusCode : respText = rd.ReadToEnd
                    End Using
                Catch wex As Net.WebException When wex.Response IsNot Nothing
                    Using rd As New IO.StreamReader(wex.Response.GetResponseStream)
                        ErrNumber = CInt(CType(wex.Response, Net.HttpWebResponse).StatusCode) : ErrDescription = wex.Message
                        Return wex.Message & vbCrLf & rd.ReadToEnd
                    End Using
                End Try
                Dim succ As String = SuccessError(api, respText)
                If succ <> "" Then ErrNumber = -1 : ErrDescription = succ : Return succ & vbCrLf & respText
                Return respText
            Catch ex As Exception
                SetErr(ex)
                Return ex.Message
            End Try
        End Function

        ''' <summary>The request JSON with each described value set to its default.</summary>
        Private Shared Function RequestBody(ByVal api As ESWebApi) As String
            If String.IsNullOrWhiteSpace(api.RequestData) Then Return ""
            Dim root As JToken = JToken.Parse(api.RequestData)
            For Each tab As ESWebApiTab In api.RequestTabs
                For Each f As ESWebApiFld In tab.Flds
                    For Each tok As JToken In root.SelectTokens(JsonPath(f.FldPath, tab), False).ToList
                        If TypeOf tok Is JValue Then CType(tok, JValue).Value = If(f.IgnoreQuotation AndAlso IsNumeric(f.DefaultVal), CObj(CDbl(f.DefaultVal)), f.DefaultVal)
                    Next
                Next
            Next
            Return root.ToString(Newtonsoft.Json.Formatting.None)
        End Function

        ''' <summary>"" when the response has no success-code value or it matches; else the reason.</summary>
        Private Shared Function SuccessError(ByVal api As ESWebApi, ByVal text As String) As String
            For Each tab As ESWebApiTab In api.ResponseTabs
                For Each f As ESWebApiFld In tab.Flds
                    If f.SuccCode = "" Then Continue For
                    Dim tok As JToken = Nothing
                    Try
                        tok = JToken.Parse(text).SelectTokens(JsonPath(f.FldPath, tab), False).FirstOrDefault
                    Catch
                    End Try
                    Dim v As String = If(tok Is Nothing, "", tok.ToString)
                    Return If(v = f.SuccCode, "", f.FldName & " = " & v)
                Next
            Next
            Return ""
        End Function

        ''' <summary>The JSONPath of a value: inside a table of records every record is looked at ("data.items[*].name").</summary>
        Private Shared Function JsonPath(ByVal fldPath As String, ByVal tab As ESWebApiTab) As String
            If tab.TabType = CESEnum_WebApiTabType.List Then
                Return "$" & If(tab.TabPath = "$", "[*]", "." & tab.TabPath & "[*]") & "." & fldPath.Substring(If(tab.TabPath = "$", 0, tab.TabPath.Length + 1))
            End If
            Return "$." & fldPath
        End Function
    End Class
End Namespace
