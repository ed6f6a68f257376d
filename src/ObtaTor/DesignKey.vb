' Translates an integer kind code into a short text label, with several codes sharing a label.
Namespace ObtaTor
Public Class DesignKey
    Friend Shared Function GetNodeKind(ByVal kind As Integer) As String
        Select Case kind
            Case 1
                Return "tmp"
            Case 14
                Return "db"
            Case 15, 16, 17, 18
                Return "table"
            Case 19
                Return "view"
            Case 20, 21
                Return "ds"
            Case 22
                Return "nav"
            Case 24
                Return "caxwriter"
            Case 23
                Return "banner"
            Case 3
                Return "std"
            Case 31
                Return "api"
            ' Every unlisted code, including 0 and negatives, falls back to "folder", so the
            ' function never returns Nothing.
            Case Else
                Return "folder"
        End Select
    End Function
End Class
End Namespace
