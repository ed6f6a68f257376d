Namespace CLDBCommon
    ''' <summary>One part of the content of a 2D-barcode model, in the order the parts are joined.</summary>
    Public Class CESType_2dBarCodePart
        Public No As Integer
        Public PartId As Integer
        Public PartName As String = ""
    End Class
End Namespace
