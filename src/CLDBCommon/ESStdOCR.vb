Namespace CLDBCommon
    ''' <summary>A text-recognition standard: what kind of document it reads and the results it gives.</summary>
    Public Class ESStdOCR
        Inherits ESStdDef
        Public OCRType As CESEnum_OCRType
        Public ResultParts As New List(Of ESOCRPart)

        Public ReadOnly Property OCRName As String
            Get
                Return Name
            End Get
        End Property
    End Class
End Namespace
