' Shows a grid of known paper forms and returns the chosen paper's number and name through ByRef
' arguments. ShowPaperDialog records the current name and loads paper data before showing the
' form. Load then fills the grid and preselects that name, falling back to a default entry. Row
' changes track the selection, and OK checks that the size is supported before accepting it.
' Option Compare Text makes every string comparison here case-insensitive, including the name
' matching.
Option Compare Text

Namespace ObtaTor
Partial Friend Class PaperSelectForm
    Inherits BaseDialogForm

    Private Enum PaperColumn As Integer
        esPaperNo = 1
        esPaperName = 2
        esPaperWidth = 3
        esPaperHeight = 4
        esPaperType = 5
    End Enum

    Private _currentPaperName As String
    Private _selectedPaperNo As Integer
    Private _selectedPaperName As String
    ''' <summary>
    ''' 选择需要的纸张
    ''' </summary>
    ''' <param name="txtPaperName">纸张名称</param>
    ''' <param name="paperNo">当前纸张编号</param>
    Public Function ShowPaperDialog(ByRef txtPaperName As String, ByRef paperNo As Integer) As System.Windows.Forms.DialogResult
        ' This must be set before ShowDialog, because the Load handler uses it to choose the
        ' initial row.
        _currentPaperName = txtPaperName
        PrinterForms.LoadPaperInfo()
        Dim DiaRes As DialogResult
        DiaRes = Me.ShowDialog()
        ' The caller's arguments change only on OK. Cancel, or picking the same paper as before,
        ' leaves them as passed in.
        If DialogResult = Windows.Forms.DialogResult.OK Then
            paperNo = _selectedPaperNo
            txtPaperName = _selectedPaperName
        End If
        Return DiaRes
    End Function


    Private Sub cmdCancel_Click(b As Object, c As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(b As Object, c As EventArgs) Handles cmdOk.Click
        ' Choosing the paper that is already current closes with Cancel rather than OK. The
        ' comparison ignores case.
        If (_selectedPaperName <> _currentPaperName) Then
            ' Column 1 is the hidden number column, which holds the dictionary key written by
            ' Grid_LoadData.
            _selectedPaperNo = Grid.Text(Grid.CurrentRowIndex, 1)

            Dim ESPaperSupport As Boolean = False
            ' The event handler sets ESPaperSupport. If it stays False, the dialog remains open so
            ' another paper can be picked.
            ObtaTorEvent.RaiseEventIsSupportPaperSize(_selectedPaperNo, ESPaperSupport)
            If (Not ESPaperSupport) Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText(23409, "当前版本不支持这种类型的纸张"))
                Exit Sub
            End If
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()
    End Sub

    Private Sub cmdRefresh_Click(b As Object, c As EventArgs) Handles cmdRefresh.Click
        On Error GoTo L1
        PrinterForms.LoadPaperInfo()
        ' Reloads the data, then reruns the whole Load logic, so the prompt for a missing paper
        ' can appear again.
        frmPub_Paper_Load(Me, New EventArgs)
L0:
        Exit Sub
L1:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Sub

    Private Sub frmPub_Paper_Load(b As Object, c As EventArgs) Handles Me.Load
        On Error GoTo L1
        Call Grid_LoadSet()
        Call Grid_LoadData()
        If (String.IsNullOrEmpty(_selectedPaperName)) Then
            _selectedPaperName = _currentPaperName
        End If
        If (Grid_GetSelect()) Then
            cmdOk.Enabled = True
        Else
            ' When the original name was not found, OK stays disabled unless the user answers Yes
            ' to the localized question.
            cmdOk.Enabled = ErrorControl.EchoMsg(ErrorControl.ErrMsg(23407, _currentPaperName), ErrorControl.QuestionStyle(), DpiScaler.LocalizeText(14)).Equals(DialogResult.Yes)
        End If
        SearchBox.Grid = Grid
        SearchBox.Reset()
L0:
        Exit Sub
L1:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Sub


    Private Sub Grid_LoadSet()
        With Grid
            .ClearCols()
            ' The titles are localized text ids 23401 + i. For i = 1 to 5 this gives ids 23402 to
            ' 23406.
            For i As Integer = PaperColumn.esPaperNo To PaperColumn.esPaperType
                .AddCol(DpiScaler.LocalizeText(23401 + i), 300, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esNone, ControlLibrary.MyGrid.CESEnum_GridColDataType.esString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            Next
            ' A width of 0 hides the number column while its value stays readable for cmdOk_Click.
            .SetColumnWidth(PaperColumn.esPaperNo, 0)
        End With
    End Sub


    Private Sub Grid_LoadData()
        ' Row i is filled from the i-th dictionary key together with PaperNames(i) and
        ' PaperSizes(i), so those collections must share the same order and count. The size is
        ' divided by 100 and formatted with two decimals. For example, 2100 becomes "21.00", which
        ' is shown as cm.
        Grid.RowCount = PrinterForms.FormCount
        Dim i As Integer
        For Each paperName As String In PrinterForms.PaperNames.Keys
            Grid.SetRow(i, _
                        paperName, _
                        PrinterForms.PaperNames(i), _
                        (PrinterForms.PaperSizes(i).WidthMm / 100).ToString("######0.00"), _
                        (PrinterForms.PaperSizes(i).HeightMm / 100).ToString("######0.00"))
            i += 1
        Next
        Grid.AutoResizeColumns()
    End Sub

    Private Sub Grid_DoubleClick(b As Object, c As EventArgs) Handles Grid.DoubleClick
        ' Acts as OK only when OK is enabled, so a double-click cannot bypass the Load prompt.
        If (cmdOk.Enabled) Then cmdOk_Click(cmdOk, New EventArgs)
    End Sub


    Private Sub Grid_RowEnter(b As Object, c As DataGridViewCellEventArgs) Handles Grid.RowEnter
        If (Grid.RowCount = 0) Then Exit Sub
        _selectedPaperName = Grid.Text(c.RowIndex, PaperColumn.esPaperName)
        ' The summary text takes the form "name  ( w cm x h cm )", built from the entered row.
        txtPaper.Text = _selectedPaperName & Space(2) & "( " & Grid.Text(c.RowIndex, PaperColumn.esPaperWidth) & " cm x " & Grid.Text(c.RowIndex, PaperColumn.esPaperHeight) & " cm )"

    End Sub

    Private Function Grid_GetSelect() As Boolean
        Dim itemMatch As Boolean = False
        Dim i As Integer
        For i = 0 To Grid.RowCount - 1 Step 1
            If (Grid.Text(i, PaperColumn.esPaperName) = _selectedPaperName) Then
                itemMatch = True
                Grid.SelectedRow(i)
                txtPaper.Text = _selectedPaperName & Space(2) & "( " & Grid.Text(i, PaperColumn.esPaperWidth) & " cm x " & Grid.Text(i, PaperColumn.esPaperHeight) & " cm )"
                Exit For
            End If
        Next
        ' If there is no match, the method retries once with entry 8 as the name. If entry 8 is
        ' also absent, it shows row 0. The return value reflects only this pass, so any fallback
        ' still returns False.
        If (Not itemMatch) Then
            Dim defaultPaperName As String = PrinterForms.PaperNames(8)
            If (_selectedPaperName <> PrinterForms.PaperNames(8)) Then
                _selectedPaperName = PrinterForms.PaperNames(8)
                Grid_GetSelect()
            Else
                _selectedPaperName = Grid.Text(0, PaperColumn.esPaperName)
                txtPaper.Text = _selectedPaperName & Space(2) & "( " & Grid.Text(0, PaperColumn.esPaperWidth) & " cm x " & Grid.Text(0, PaperColumn.esPaperHeight) & " cm )"

            End If
        End If
        Return itemMatch
    End Function

End Class
End Namespace
