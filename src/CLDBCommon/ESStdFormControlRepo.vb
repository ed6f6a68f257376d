Namespace CLDBCommon
    ''' <summary>Reads and saves form-control standards.</summary>
    Public Class ESStdFormControlRepo
        Inherits ESStdRepoBase

        Public Function GetOne(ByVal name As String) As ESStdFormControl
            Return LoadDef(Of ESStdFormControl)(CESEnum_StdType.ContentControl, name)
        End Function

        Public Function Add(ByVal obj As ESStdFormControl) As Boolean
            Return SaveDef(obj, CESEnum_StdType.ContentControl, True, obj.Ds.DtName)
        End Function

        Public Function Update(ByVal obj As ESStdFormControl) As Boolean
            Return SaveDef(obj, CESEnum_StdType.ContentControl, False, obj.Ds.DtName)
        End Function

        Public Function CheckUnique(ByVal obj As ESStdFormControl, ByRef info As String) As Boolean
            Return IsUnique(obj, CESEnum_StdType.ContentControl, info)
        End Function
    End Class
End Namespace
