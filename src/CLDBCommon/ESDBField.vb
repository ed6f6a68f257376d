Namespace CLDBCommon
    ''' <summary>A column of a data table in the database, as the system describes it.</summary>
    Public Class ESDBField
        Public Id As Integer
        Public DtId As Integer
        Public Name As String = ""
        Public RealName As String = ""
        Public DataType As String = ""
        Public BaseType As CESEnum_BaseType
        Public InnerType As String = ""
        Public L As Integer
        Public IsPk As Boolean
        Public IsIdentity As Boolean
        Public IsVirtual As Boolean
        Public Expr As String = ""
        Public No As Integer
    End Class
End Namespace
