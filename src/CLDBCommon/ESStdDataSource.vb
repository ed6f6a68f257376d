Namespace CLDBCommon
    ''' <summary>Where a list, tree, dropdown or form control takes its items: a fixed value set (DsType 0) or a data table (DsType 1) with a filter.</summary>
    Public Class ESStdDataSource
        Public DsType As Integer
        Public DtId As Integer
        Public DtName As String = ""
        Public DtFilter As String = ""
        Public UseIsNull As Boolean
    End Class
End Namespace
