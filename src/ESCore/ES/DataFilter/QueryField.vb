Namespace ESCore.ES.DataFilter
    ''' <summary>A field of a data query; IsFilter marks the fields a filter may test.</summary>
    Public Class QueryField
        Public FldId As Integer
        Public FldName As String = ""
        Public [Alias] As String = ""
        Public BaseType As CESEnum_BaseType
        Public Hidden As Boolean
        Public IsFilter As Boolean
    End Class
End Namespace
