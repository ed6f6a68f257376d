Namespace CLDBCommon
    ''' <summary>One column of a standard list: the data-table field, its caption and how it is shown and returned.</summary>
    Public Class CESType_ListFld
        Public FldId As Integer
        Public FldName As String = ""
        Public DispName As String = ""
        Public BaseType As CESEnum_BaseType
        Public OrdType As Integer
        Public Hidden As Boolean
        Public IsReturnText As Boolean
        Public DispTotal As Boolean
        Public IsGrp As Boolean
        Public TreeId As Integer
        Public TreeFldId As Integer
        Public TreeName As String = ""
    End Class
End Namespace
