Namespace ObtaTor
    ''' <summary>Lets the user choose a folder; DirectoryPath is where it starts and what was chosen (OK only when one was).</summary>
    Public Class ESFolderBrowserDialog
        Public Description As String = ""
        Public DirectoryPath As String = ""

        Public Function ShowDialog(ByVal owner As IWin32Window) As DialogResult
            Using dlg As New FolderBrowserDialog With {.Description = Description, .SelectedPath = DirectoryPath, .ShowNewFolderButton = True}
                Dim r As DialogResult = If(owner Is Nothing, dlg.ShowDialog(), dlg.ShowDialog(owner))
                ' OK with no folder chosen (Mono's dialog allows it) is a cancel.
                If r = DialogResult.OK AndAlso dlg.SelectedPath = "" Then Return DialogResult.Cancel
                If r = DialogResult.OK Then DirectoryPath = dlg.SelectedPath
                Return r
            End Using
        End Function
    End Class
End Namespace
