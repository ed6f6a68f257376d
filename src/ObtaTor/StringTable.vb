Namespace ObtaTor
    ''' <summary>Shared string constants.</summary>
    Friend Module StringTable
        ''' <summary>The empty string the designer code compares and stores.</summary>
        Public Const mNullString As String = ""
    End Module
End Namespace
