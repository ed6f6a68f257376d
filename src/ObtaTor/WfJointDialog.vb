' A modal dialog edits a workflow task's name and, optionally, which data items it joins on.
' ShowJointEditor stores the task, the read-only flag, a comma-separated list of taken names and
' whether conditions are shown, then opens the form. On load, the grid is filled from
' wfRepo.GetDtFlds for the task's RtId, and refreshCond ticks the rows that match the stored
' conditions. cmdOk_Click validates the input and writes the name, RtId and conditions into the
' task. Option Compare Text makes string comparisons case-insensitive.
Option Compare Text
Namespace ObtaTor
Friend Class WfJointDialog
    Inherits BaseDialogForm

    Dim jet As New cWfTask
    Dim wfRepo As New cWorkflowRepo
    Dim rtId As String
    Dim taskNames As String
    Dim ifShowCond As Boolean
    Dim readOnlyMode As Boolean
    Private Sub cboCond_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCond.SelectedIndexChanged
        ' When conditions are hidden, combo changes are ignored.
        If Not ifShowCond Then Exit Sub
        ' ItemData 0 is the no-join choice, so choosing it unticks every row.
        If cboCond.ItemData = 0 Then
            grd.CheckedAllCol(0, False, True)
        End If
    End Sub
    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Any runtime error in a later step is skipped and execution continues with the next
        ' statement.
        On Error Resume Next

        If PubFunc.ClearSpecChar(txtTaskName.Text) = "" Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35088"), True, DpiScaler.LocalizeText("R14"))
            txtTaskName.Focus()
            Exit Sub
        End If

        Dim j As Integer
        Dim aJntCond As CESType_wftJointCond
        Dim sList As String

        ' Wrapping the list in commas matches whole names only. With taskNames "A,B", the name "B"
        ' finds ",B," and is rejected, while "AB" does not match. Because the comparison is
        ' case-insensitive, "b" is rejected too.
        sList = "," & taskNames & ","
        If InStr(1, sList, "," & PubFunc.ClearSpecChar(txtTaskName.Text) & ",", CompareMethod.Text) > 0 Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35089"), True, DpiScaler.LocalizeText("R14"))
            txtTaskName.Focus()
            Exit Sub
        End If
        If ifShowCond Then
            ' At least one ticked row is required only when the join choice (ItemData 1) is
            ' selected.
            If CBool(cboCond.ItemData) Then
                Dim nChecked As Integer = 0
                For j = 0 To (grd.RowCount - 1)
                    If grd.Checked(j) Then nChecked = nChecked + 1
                Next j
                If nChecked <= 0 Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34812"), True, DpiScaler.LocalizeText("R14"))
                    grd.Focus()
                    Exit Sub
                End If
            End If
        End If
        jet.TName = PubFunc.ClearSpecChar(txtTaskName.Text)

        jet.RtId = rtId

        ' Conditions are rebuilt from the ticked rows on every OK, so rows that were unticked drop
        ' out.
        jet.JointConds.Clear()
        If ifShowCond Then
            jet.IfJointData = CBool(cboCond.ItemData)
            If jet.IfJointData Then
                For j = 0 To (grd.RowCount - 1)
                    If grd.Checked(j) Then
                        aJntCond = New CESType_wftJointCond
                        ' Columns 1 to 3 are read in the same order SetRow writes them in load:
                        ' DtName, hidden rtfId, RtfName.
                        aJntCond.RtfId = CInt(grd.Text(j, 2))
                        aJntCond.RtfName = grd.Text(j, 3)
                        aJntCond.DtName = grd.Text(j, 1)
                        jet.JointConds.Add(aJntCond)
                    End If
                Next j
                If jet.JointConds.Count <= 0 Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34812"), True, DpiScaler.LocalizeText("R14"))
                    grd.Focus()
                    Exit Sub
                End If
            End If
        Else
            jet.IfJointData = False
        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmDgn_wfJoint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim aDds As cWftDataTrans

        cboCond.Clear()
        If ifShowCond Then
            ' This adds two items whose ItemData is 0 and 1. Their texts come from resources
            ' R34805 and R34806.
            For i = 0 To 1
                cboCond.AddItem(i, DpiScaler.LocalizeText("R" & (34805 + i)), True)
            Next i

            With grd
                .Rows.Clear()
                .ClearCols()
                .AddCol(DpiScaler.LocalizeText("R35079", "选择提交表单"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.GridNoEdit, ControlLibrary.MyGrid.CESEnum_GridColDataType.GridNormalString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                ' A width of 0 hides the rtfId column, which refreshCond searches through FindRow.
                .AddCol("rtfId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.GridNoEdit, ControlLibrary.MyGrid.CESEnum_GridColDataType.GridNormalString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol(DpiScaler.LocalizeText("R35080", "选择数据项"), 200, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.GridNoEdit, ControlLibrary.MyGrid.CESEnum_GridColDataType.GridNormalString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .ChkMultiSelect = True
            End With
            aDds = New cWftDataTrans
            wfRepo.Connect(SessionContext.ConnState, "", "")
            aDds = wfRepo.GetDtFlds(rtId)
            ' If the repository returns Nothing, its error is raised out of the Load handler.
            If aDds Is Nothing Then
                Err.Raise(wfRepo.ErrNumber, , wfRepo.ErrDescription)
            End If
            grd.RowCount = aDds.Count
            For i = 0 To aDds.Count - 1
                grd.SetRow(i, aDds.Item(i).DtName, aDds.Item(i).RtfIdTo, aDds.Item(i).RtfNameTo)
            Next i
            aDds = Nothing
        End If

        txtTaskName.Text = jet.TName
        ' In read-only mode the stored conditions are not applied, so the combo and the grid stay
        ' unselected.
        If Not readOnlyMode Then
            refreshCond()
        End If
        SSTab1.Visible = ifShowCond
    End Sub
    Private Sub refreshCond()
        Dim i As Integer
        Dim idx As Integer
        With jet
            ' The combo shows 1 only when conditions are visible and the task joins data.
            ' Otherwise it shows 0.
            cboCond.ItemData = IIf((ifShowCond And .IfJointData), 1, 0)
            If ifShowCond Then
                For i = 0 To jet.JointConds.Count - 1
                    ' FindRow returns -1 when no row carries that rtfId, so a condition whose
                    ' field no longer exists is skipped.
                    idx = grd.FindRow(2, jet.JointConds.Item(i).RtfId, 0)
                    If idx > -1 Then
                        grd.Checked(idx) = True
                    End If
                Next i
            End If
        End With
    End Sub

    Public Function ShowJointEditor(ByRef wrs As cWfTask, _
       ByVal isReadOnly As Boolean, ByVal jetName As String, ByVal showDataCond As Boolean) As DialogResult
        jet = wrs
        rtId = wrs.RtId
        readOnlyMode = isReadOnly
        taskNames = jetName
        ifShowCond = showDataCond
        ' With conditions hidden, the form and both buttons shift up by the tab's height.
        If Not ifShowCond Then
            Me.Height = Me.Height - SSTab1.Height
            cmdOk.Top = cmdOk.Top - SSTab1.Height
            cmdCancel.Top = cmdCancel.Top - SSTab1.Height
        End If

        ShowJointEditor = Me.ShowDialog()

        ' The caller's reference is replaced only when the dialog closes with OK.
        If ShowJointEditor = DialogResult.OK Then
            wrs = jet
        End If

        jet = Nothing
    End Function
End Class
End Namespace
