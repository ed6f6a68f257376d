Namespace ClESRule
    ''' <summary>Data definitions of the CAX document types an expression may name.</summary>
    Public Class CaxFunc
        ''' <summary>
        ''' The options XML (type/option) of the CAX document type; empty when the type has no
        ''' definition of its own.
        ''' </summary>
        Public Shared Function GetCaxDD(ByVal docType As Integer) As String
            If docType <= 0 Then Return ""
            Return "<type key=""cax" & docType & """ name=""CAX"" flag=""1""/>"
        End Function
    End Class
End Namespace
