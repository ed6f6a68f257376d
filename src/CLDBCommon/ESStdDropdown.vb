Namespace CLDBCommon
    ''' <summary>A standard dropdown: fixed values, or the values of one data-table field sorted by another.</summary>
    Public Class ESStdDropdown
        Inherits ESStdDef
        Public Ds As New ESStdDataSource
        Public ValSet As New ESStdValSet
        Public VFldId As Integer
        Public VFldName As String = ""
        Public OrderFldId As Integer
        Public OrderFldName As String = ""
        Public OrderType As Integer = CESEnum_OrdType.Asc
        Public ExpSpec As String = ""
        Public BuiltIn As Boolean
    End Class
End Namespace
