Namespace ObtaTor
    ''' <summary>File and folder choosers shared by the dialogs.</summary>
    Friend Module ModFolder
        ''' <summary>
        ''' Lets the user open one file of the given extensions ("a,b" or "a;*.b"; "*" adds all
        ''' files), starting at path; returns the file, or "" when cancelled.
        ''' </summary>
        Public Function SelectFileDlg(ByVal exts As String, ByVal path As String) As String
            Dim pats As New List(Of String)
            Dim all As Boolean = False
            For Each e As String In exts.Split(New Char() {","c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
                e = e.Trim().TrimStart("*"c).TrimStart("."c)
                If e = "" OrElse e = "*" Then all = True Else pats.Add("*." & e)
            Next
            Dim f As String = String.Join(";", pats)
            Using dlg As New OpenFileDialog With {.CheckFileExists = True, .Filter = f & "|" & f & If(all, "|*.*|*.*", "")}
                If Not String.IsNullOrEmpty(path) Then
                    Try
                        dlg.InitialDirectory = IO.Path.GetDirectoryName(path)
                        dlg.FileName = IO.Path.GetFileName(path)
                    Catch ex As ArgumentException
                    End Try
                End If
                If dlg.ShowDialog() = DialogResult.OK Then Return dlg.FileName
            End Using
            Return ""
        End Function

        ''' <summary>As above; with multi the user may pick several files, returned joined by "|".</summary>
        Public Function SelectFileDlg(ByVal exts As String, ByVal path As String, ByVal usePostfix As Boolean, ByVal defaultName As String, ByVal okResult As DialogResult, ByVal multi As Boolean) As String
            If Not multi Then Return SelectFileDlg(exts, path)
            Using dlg As New OpenFileDialog With {.CheckFileExists = True, .Multiselect = True}
                Dim pats As String = String.Join(";", exts.Split(New Char() {","c, ";"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(e) "*." & e.Trim().TrimStart("*"c).TrimStart("."c)))
                dlg.Filter = If(pats = "" OrElse pats.Contains("*.*") OrElse pats.Contains("*.None"), "*.*|*.*", pats & "|" & pats)
                If dlg.ShowDialog() = okResult Then Return String.Join("|", dlg.FileNames)
            End Using
            Return ""
        End Function
    End Module
End Namespace
