' A dialog that shows the files inside a zip archive, lets the user add, remove and reorder them
' when editable, and packs the result into a new zip. ShowAndReturn stores the options, extracts
' the given archive into a temp folder beside the executable (wrapping a plain file into a new
' .zip first), then shows the form, whose Load handler lists the entries through GetZipClass. Add,
' delete and move set needSave, which FormClosing reads to offer saving. The OK handler zips every
' row's path and records the new archive path and a display name, which ShowAndReturn passes back
' through its ByRef arguments. Option Compare Text makes the `=` file-name comparison in the add
' handler case-insensitive.
Option Compare Text
Imports System.IO
Imports System.Text.RegularExpressions
Imports ICSharpCode.SharpZipLib.Zip
Imports ControlLibrary

Namespace ObtaTor
Public Class frmRun_PopFiles
    Inherits BaseDialogForm

    ''' <summary>
    ''' Key is the row's file path; Value is False when raised on row entry and True when raised
    ''' from the row's pop button.
    ''' </summary>
    Public Event FileSelected As Action(Of KeyValuePair(Of String, Boolean))

    ''' <summary>
    ''' Starts as the caller's path, then becomes the wrapped .zip, the newly built archive, or an
    ''' empty string when OK is pressed on an empty grid.
    ''' </summary>
    Private zpath As String '传入的文件路径
    Private x_filter As String
    ''' <summary>
    ''' Folder that the source archive is extracted into; extracted rows point inside it and the OK
    ''' handler writes its new archive here too.
    ''' </summary>
    Private x_save_path As String '保存的路径
    Private x_isAdd As Boolean
    ''' <summary>
    ''' Display name built by the OK handler and returned as displayName.
    ''' </summary>
    Private tyrDownloadPath As String '缺省下载路径
    Private x_editable As Boolean
    Private x_fileSizeLimit As String
    Private x_autoCompress As Boolean
    ''' <summary>
    ''' Set by add, delete and move; only read on closing, to decide whether to offer saving.
    ''' </summary>
    Private needSave As Boolean = False
    ''' <summary>
    ''' 集合用到的列
    ''' </summary>
    ''' <remarks></remarks>
    Private Enum FileColumn As Integer
        Path = 1
        Name = 2
        Size = 3
        Download = 4
    End Enum


    ''' <summary>
    ''' Prompts only when the user closes the window while the grid is editable and has changes;
    ''' answering Yes runs the OK handler, which sets DialogResult to OK.
    ''' </summary>
    Private Sub frmRun_PopFiles_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            '未保存、且是用户点击窗体的X按钮提示用户保存
            If e.CloseReason = CloseReason.UserClosing AndAlso x_editable AndAlso needSave Then
                If ErrorControl.EchoMsg(LocalizeText("R63309", "是否要保存当前的修改？"), ErrorControl.QuestionStyle, LocalizeText("14")) = DialogResult.Yes Then
                    btnOK_Click(OkButton, Nothing)
                End If
            End If
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Form Loaded
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmRun_PopFiles_load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Columns must exist before GetZipClass fills rows, so InitGrid runs first.
        InitGrid()
        If File.Exists(zpath) Then
            GetZipClass()
        End If
        ' BeginInvoke defers the click until Load has finished, so the file picker opens only
        ' after the form is up.
        If x_isAdd Then Me.BeginInvoke(New MethodInvoker(Sub() AddButton.PerformClick()))
        UpdateGridBtnStatus()
    End Sub

    ''' <summary>
    ''' 格式化大小
    ''' </summary>
    ''' <param name="bts"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FormatFileSize(bts As Long) As String
        Dim sizeFormat As String = "KB"
        Dim ret = (bts / 1024)
        If ret > 1024 Then
            ret = ret / 1024
            sizeFormat = "MB"
        End If
        If ret > 1024 Then
            ret = ret / 1024
            sizeFormat = "GB"
        End If
        Return ret.ToString("0.00") & " " & sizeFormat
    End Function

    ''' <summary>
    ''' 列表上移
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GridUpOrDown(isUp As Boolean)
        If isUp Then
            For i As Integer = 1 To FileGrid.RowCount - 1
                If FileGrid.Checked(i) AndAlso FileGrid.Checked(i - 1) = False Then FileGrid.UpRow(i)
            Next
        Else
            For i As Integer = FileGrid.RowCount - 2 To 0 Step -1
                If FileGrid.Checked(i) AndAlso FileGrid.Checked(i + 1) = False Then FileGrid.DownRow(i)
            Next
        End If
        needSave = True
    End Sub

    ''' <summary>
    ''' 上移和下移按钮控制
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateGridBtnStatus()
        If FileGrid.CheckedRowsCount > 0 Then
            DelButton.Enabled = True
            Dim cl As Integer = -1
            Dim clNext As Boolean = False
            Dim clNext2 As Boolean = False
            'index
            For i As Integer = 0 To FileGrid.RowCount - 1
                If cl <> -1 AndAlso FileGrid.Checked(i) = False Then '选择非连续行
                    clNext = True
                    Exit For
                End If
                If FileGrid.Checked(i) AndAlso cl = -1 Then
                    cl = i
                End If
            Next
            'index
            cl = -1
            For i As Integer = FileGrid.RowCount - 1 To 0 Step -1
                If cl <> -1 AndAlso FileGrid.Checked(i) = False Then '选择非连续行
                    clNext2 = True
                    Exit For
                End If
                If FileGrid.Checked(i) AndAlso cl = -1 Then
                    cl = i
                End If
            Next
            UpButton.Enabled = clNext2
            DownButton.Enabled = clNext
        Else
            UpButton.Enabled = False
            DownButton.Enabled = False
            DelButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' 初始化表格
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitGrid()
        With FileGrid
            .ClearCols()
            .AddCol("fullpath", 0, MyGrid.CESEnum_GridColEditStyle.ESC_Normal, MyGrid.CESEnum_GridColDataType.ESC_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(LocalizeText("R63301", "名称"), 180, MyGrid.CESEnum_GridColEditStyle.ESC_Textbox, MyGrid.CESEnum_GridColDataType.ESC_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(LocalizeText("R63302", "大小"), 100, MyGrid.CESEnum_GridColEditStyle.ESC_Normal, MyGrid.CESEnum_GridColDataType.ESC_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("", 100, MyGrid.CESEnum_GridColEditStyle.ESC_PopButton, MyGrid.CESEnum_GridColDataType.ESC_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            If TypeOf .Columns(3) Is DataGridViewLinkColumn Then CType(.Columns(3), DataGridViewLinkColumn).LinkColor = .DefaultCellStyle.ForeColor
            .RowCount = 0
            .ChkMultiSelect = x_editable
        End With
    End Sub

    ''' <summary>
    ''' 文件过滤
    ''' </summary>
    ''' <param name="filePath"></param>
    ''' <param name="displayName"></param>
    ''' <param name="filter">过滤规则,如果,None，表示不限制</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    '''<param name="isAdd">自动添加文件</param>
    Public Overloads Function ShowAndReturn(ByRef filePath As String, ByRef displayName As String, filter As String, Optional isAdd As Boolean = False, Optional editable As Boolean = False, Optional fileSizeLimit As String = "", Optional autoCompress As Boolean = False) As DialogResult
        zpath = filePath
        x_filter = filter
        x_isAdd = isAdd
        x_fileSizeLimit = fileSizeLimit
        x_editable = editable
        x_autoCompress = autoCompress
        Dim fileName = Path.GetFileName(filePath)
        If System.Text.RegularExpressions.Regex.IsMatch(fileName, "^L\d+_") Then
            fileName = System.Text.RegularExpressions.Regex.Match(fileName, "^L\d+").Value
        Else
            fileName = Now.Ticks.ToString()
        End If
        Dim relativePath = System.Text.RegularExpressions.Regex.Match(filePath, "\d+ \d+").Value
        If Not String.IsNullOrEmpty(relativePath) Then relativePath &= "\"
        x_save_path = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location) & "\" & [String].Format("Temp\{0}{1}", relativePath, fileName)
        If File.Exists(zpath) Then
            Dim sourceFd = New FastZip()
            Try
                ' Only paths ending in "(digits)" with optional ".zip", or in "\digits.zip", are
                ' extracted directly; any other path is sent to the catch, which wraps the file in
                ' filePath & ".zip". The entry name drops a leading "L<digits>_", so
                ' "L12_plan.docx" is stored as "plan.docx". An extraction failure on the direct
                ' path also lands in the catch.
                If Not System.Text.RegularExpressions.Regex.IsMatch(filePath, "\(\d+\)(\.zip)?$") AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(filePath, "\\\d+\.zip$") Then Throw New Exception("")
                sourceFd.ExtractZip(filePath, x_save_path, "/*")
            Catch ex As Exception
                Dim archive = ZipFile.Create(filePath & ".zip")
                archive.BeginUpdate()
                archive.Add(filePath, Regex.Replace(Path.GetFileName(filePath), "^L(\d+_)", ""))
                archive.CommitUpdate()
                archive.Close()

                zpath = filePath & ".zip"
                sourceFd.ExtractZip(zpath, x_save_path, "/*")
            End Try
            CesControl.EndWaiting()
        End If
        ' Read-only mode collapses the second panel and offers the download-all button; editable
        ' mode hides that button and shrinks the form by its height.
        If Not editable Then
            FileSplit.Panel2Collapsed = True
            DownloadAllButton.Visible = True
        Else
            DownloadAllButton.Visible = False
            Me.Height = Me.Height - 30 '隐藏打包下载按钮的高度
        End If
        ' Both ByRef arguments are overwritten only on OK, with the values the OK handler set.
        If MyBase.ShowAndReturn() = DialogResult.OK Then
            filePath = zpath
            displayName = tyrDownloadPath
            Return DialogResult.OK
        End If
    End Function

    ''' <summary>
    ''' 读zip
    ''' </summary>
    Private Sub GetZipClass()
        Dim row As Integer = 0
        Dim fZip = New ZipFile(zpath)
        FileGrid.Rows.Clear()
        ' RowCount is set from all entries, but only file entries fill rows. Directory entries are
        ' skipped without advancing row, and the rows they leave are cut off after the loop.
        FileGrid.RowCount = fZip.Count
        For i As Integer = 0 To fZip.Count - 1
            Dim ji = fZip.EntryByIndex(i)
            If Not ji.IsFile Then Continue For
            FileGrid.SetRow(row, x_save_path & "\" & ji.Name, ji.Name, FormatFileSize(ji.Size), LocalizeText("R63310", "下载"))
            row += 1
        Next
        FileGrid.RowCount = row
        fZip.Close()
        ' RowEnter is raised by hand so FileSelected fires for the row that is current after
        ' loading.
        If FileGrid.CurrentRow IsNot Nothing Then
            grd_RowEnter(FileGrid, New DataGridViewCellEventArgs(0, FileGrid.CurrentRow.Index))
        End If
    End Sub

    ''' <summary>
    ''' The comma-separated filter is rewritten for the picker; "jpg,png" becomes "jpg;*.png".
    ''' Selected paths arrive joined by "|".
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddButton.Click
        '添加
        Dim filter = Replace(x_filter, ",", ";*.")
        Dim fileFilter As String = filter
        Dim curPath As String = ""
        Dim usePostfix As Boolean = True
        Dim defaultName As String = ""
        Dim zselect As String = SelectFileDlg(fileFilter, curPath, usePostfix, defaultName, DialogResult.OK, True)
        ' Taken once before the loop, so it holds only names already in the grid, not ones added
        ' during this selection.
        Dim list As New List(Of String)
        For i As Integer = 0 To FileGrid.Rows.Count - 1
            list.Add(FileGrid.Text(i, FileColumn.Name))
        Next
        If Not String.IsNullOrEmpty(zselect) Then
            For Each fileName In zselect.Split("|")
                '不接受脚本文件上传
                If PubFunc.IsForbiddonUploadFile(fileName) Then Continue For
                Dim extendName = PubFunc.GetFileExtend(fileName)
                If Not String.IsNullOrEmpty(extendName) AndAlso extendName.ToLower() = "asp" Then Continue For
                Dim isImage = PubFunc.FileIsImage(fileName)
                ' A file over the size limit is kept only when the error number is 55604,
                ' auto-compress is on and the file is an image; the compressed copy is written
                ' under the session work folder and its path replaces the original. Any other
                ' failure shows the error and skips the file.
                If Not Home.CheckFileLimit(fileName, "Link", x_fileSizeLimit) Then
                    If Home.ErrNumber = 55604 AndAlso x_autoCompress AndAlso isImage Then
                        Dim savePath = ConnState.loginInfo.workDir & "\" & ConnState.loginInfo.sesId & "\" & Path.GetFileName(fileName)
                        If Not PubFunc.CompressImage(fileName, savePath, x_fileSizeLimit, 1080) Then
                            ErrorControl.EchoMsg(Home.ErrDescription)
                            Continue For
                        Else
                            fileName = savePath
                        End If
                    Else
                        ErrorControl.EchoMsg(Home.ErrDescription)
                        Continue For
                    End If
                End If
                ' A name already listed only gets its path replaced; the size column and needSave
                ' are left unchanged. List.Contains is case-sensitive, so a name differing only in
                ' case gets a new row.
                If list.Contains(Path.GetFileName(fileName)) Then
                    For i As Integer = 0 To FileGrid.Rows.Count - 1
                        If FileGrid.Text(i, FileColumn.Name) = Path.GetFileName(fileName) Then
                            FileGrid.Text(i, FileColumn.Path) = fileName
                            Exit For
                        End If
                    Next
                Else
                    FileGrid.Rows.Add()
                    Dim fileInfo = My.Computer.FileSystem.GetFileInfo(fileName)
                    FileGrid.SetRow(FileGrid.Rows.Count - 1, fileName, Path.GetFileName(fileName), FormatFileSize(fileInfo.Length), LocalizeText("R63310", "下载"))
                    needSave = True
                End If

            Next

        End If

        UpdateGridBtnStatus()
    End Sub

    ''' <summary>
    ''' 压缩文件
    ''' </summary>
    ''' <param name="acct"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal acct As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Dim list = New List(Of String)
        Dim zaddfile As String = ""
        Dim dname As String = ""
        If FileGrid.Rows.Count = 0 Then
            zpath = ""
            tyrDownloadPath = ""
            DialogResult = DialogResult.OK
            Return
        End If
        For i As Integer = 0 To FileGrid.Rows.Count - 1
            list.Add(FileGrid.Text(i, FileColumn.Path))
            zaddfile &= Path.GetFileNameWithoutExtension(FileGrid.Text(i, FileColumn.Path)) & ","
        Next
        ' The display name is the extension-less file names joined by commas plus " (N).zip". Over
        ' 100 characters it is cut so the total is exactly 100: with 3 files the suffix " (3).zip"
        ' is 8 long, so 89 characters are kept, then "..." and the suffix.
        dname = String.Format(" ({0}).zip", list.Count)
        zaddfile = zaddfile.Trim(","c)
        If zaddfile.Length > 100 Then
            zaddfile = zaddfile.Substring(0, 100 - dname.Length - 3) & "..."
        End If
        tyrDownloadPath = zaddfile & dname
        ' The new archive is named from the current ticks and the user id, inside the extraction
        ' folder, which is created if missing.
        zpath = x_save_path & "\" & Date.Now.Ticks.ToString & ConnState.loginInfo.userId.ToString & ".zip"
        If Not Directory.Exists(Path.GetDirectoryName(zpath)) Then
            Directory.CreateDirectory(Path.GetDirectoryName(zpath))
        End If
        Dim zp = ZipFile.Create(zpath)
        zp.BeginUpdate()
        For Each item In list
            ' Each entry uses only the file name, so folder structure is not kept; the last
            ' argument marks entry names as Unicode text.
            zp.Add(New StaticDiskDataSource(item), Path.GetFileName(item), CompressionMethod.Deflated, True)
        Next
        zp.CommitUpdate()
        zp.Close()
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelButton.Click
        ' Iterates from the end so removing a row does not shift the indexes still to be checked.
        For i As Integer = FileGrid.RowCount - 1 To 0 Step -1
            If FileGrid.Checked(i) Then
                FileGrid.Rows.RemoveAt(i)
                needSave = True
            End If
        Next
        UpdateGridBtnStatus()
    End Sub

    ''' <summary>
    ''' 表格点击事件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grd_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles FileGrid.RowEnter
        Dim filePath As String = FileGrid.Text(e.RowIndex, FileColumn.Path)
        ' Rows with no path raise no event.
        If String.IsNullOrEmpty(filePath) Then Return
        RaiseEvent FileSelected(New KeyValuePair(Of String, Boolean)(filePath, False))
    End Sub

    ''' <summary>
    ''' Checkbox changes alter which rows are checked, so the button states are recomputed.
    ''' </summary>
    Private Sub grd_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles FileGrid.CellValueChanged
        UpdateGridBtnStatus()
    End Sub

    Private popBtn As DataGridViewPopButtonEditingControl
    ''' <summary>
    ''' The pop-button editing control is kept in popBtn and set to single pop-up each time it is
    ''' shown.
    ''' </summary>
    Private Sub grd_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles FileGrid.EditingControlShowing
        Try
            popBtn = TryCast(e.Control, DataGridViewPopButtonEditingControl)
            If popBtn IsNot Nothing Then popBtn.SinglePopUp = True
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    Private Sub grd_popup(sender As Object, e As BtnPopupEventArgs) Handles FileGrid.popup
        Dim filePath As String = FileGrid.Text(e.RowIndex, FileColumn.Path)
        ' Raised with True so handlers can tell a pop-button press from a row entry.
        RaiseEvent FileSelected(New KeyValuePair(Of String, Boolean)(filePath, True))
    End Sub

    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles UpButton.Click
        GridUpOrDown(True)
        UpdateGridBtnStatus()
    End Sub

    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles DownButton.Click
        GridUpOrDown(False)
        UpdateGridBtnStatus()
    End Sub

    ''' <summary>
    ''' Copies the whole current archive, overwriting any existing file; the default name is the
    ''' archive's own file name. The button is only visible when the dialog is not editable.
    ''' </summary>
    Private Sub btnAll_Click(sender As Object, e As EventArgs) Handles DownloadAllButton.Click
        Dim saveName As String
        Using dlg = New SaveFileDialog
            dlg.DefaultExt = "zip"
            dlg.FileName = Path.GetFileName(zpath)
            dlg.Filter = "Zip File(*.zip)|*.zip|All Files (*.*)|*.*"
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            saveName = dlg.FileName
        End Using
        File.Copy(zpath, saveName, True)
        ErrorControl.EchoMsg(LocalizeText("R28238", "保存成功"))
    End Sub

    ''' <summary>
    ''' 下载文件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grd_CellContentClick1(sender As Object, e As DataGridViewCellEventArgs) Handles FileGrid.CellContentClick
        Try
            ' Column 3 is the pop-button column set up in InitGrid; other columns are ignored.
            If e.ColumnIndex <> 3 Then Return '下载列
            Dim filePath As String = FileGrid.Text(e.RowIndex, FileColumn.Path)
            If String.IsNullOrEmpty(filePath) Then Return
            Dim saveName As String
            Using dlg = New SaveFileDialog
                dlg.FileName = Path.GetFileName(filePath)
                dlg.Filter = "All Files (*.*)|*.*"
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
                saveName = dlg.FileName
            End Using
            ' Copies the row's file, either the extracted temp copy or the path a user added,
            ' overwriting any file at the chosen location.
            File.Copy(filePath, saveName, True)
            ErrorControl.EchoMsg(LocalizeText("R28238", "保存成功"))
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

End Class
End Namespace
