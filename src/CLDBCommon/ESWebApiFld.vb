Namespace CLDBCommon
    ''' <summary>One value of a web-API request or response: its JSON path, name, data type, default and, for a response, the value that means success.</summary>
    Public Class ESWebApiFld
        Public ApiFId As Integer
        Public ApiTId As Integer
        Public FldPath As String = ""
        Public FldName As String = ""
        Public DataType As String = ""
        Public BaseType As Integer
        Public InnerType As String = ""
        Public L As Integer
        Public DefaultVal As String = ""
        Public SuccCode As String = ""
        Public IgnoreQuotation As Boolean
        Public IsShow As Boolean = True

        Public Sub New()
        End Sub

        Public Sub New(ByVal path As String)
            FldPath = path
            FldName = path.Substring(path.LastIndexOf("."c) + 1)
        End Sub
    End Class
End Namespace
