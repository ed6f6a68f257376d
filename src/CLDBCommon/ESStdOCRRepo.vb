Namespace CLDBCommon
    ''' <summary>Reads and saves text-recognition standards.</summary>
    Public Class ESStdOCRRepo
        Inherits ESStdRepoBase

        Public Function GetOne(ByVal name As String) As ESStdOCR
            Return LoadDef(Of ESStdOCR)(CESEnum_StdType.StdOcr, name)
        End Function
    End Class
End Namespace
