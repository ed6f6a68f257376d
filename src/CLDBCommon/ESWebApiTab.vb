Namespace CLDBCommon
    ''' <summary>A table of a web API: a JSON object or array of records at TabPath ("$" is the top), or a parameter list.</summary>
    Public Class ESWebApiTab
        Public ApiTId As Integer
        Public DtId As Integer
        Public TabName As String = ""
        Public TabPath As String = ""
        Public TabType As CESEnum_WebApiTabType
        Public IsRequest As Boolean
        Public Flds As New ESWebApiFlds

        Public Sub New()
        End Sub

        Public Sub New(ByVal path As String, ByVal tabType As CESEnum_WebApiTabType)
            TabPath = path : Me.TabType = tabType
            TabName = If(path = "$", "root", path.Substring(path.LastIndexOf("."c) + 1))
        End Sub

        Public ReadOnly Property TabTypeName As String
            Get
                Return TabType.ToString
            End Get
        End Property
    End Class
End Namespace
