' Presents a checkable list of rules drawn from two collections so the user can choose which to
' run, and returns the chosen rows' column-3 values as a comma-separated string. ShowRuleSelect
' stores its inputs in fields and then shows the dialog. The Load handler then fills in a default
' id, builds the grid columns and loads the rows, in that order. Selecting a row shows its
' description in a pane under the grid, which is hidden and the grid enlarged when there is
' nothing to show.
Option Compare Text
Option Explicit On

Imports ESCore3_x64
Imports ControlLibrary
Imports CLDBCommon_x64

Namespace ObtaTor
Friend Class RuleSelectForm
	Inherits BaseDialogForm
	''' <summary>
	''' Numbering starts at 1, matching the grd.Text reads of columns 1 to 3 in this class.
	''' </summary>
	Public Enum RuleColumn
		[eColName] = 1
		[eColDesc] = 2
		[eColId] = 3
		[eColType] = 4
	End Enum
    Private mRtId As String
    Private mRules As cRuleQrys
	''' <summary>
	''' Comma-separated selection built by Apply_Click; ShowRuleSelect copies it out only after an
	''' OK result.
	''' </summary>
	Private sSel As String
    Private mosRules As cRules
    ''' <summary>
    ''' True when the prefix of mRtId is an item of LastExportPath; it blanks every description and
    ''' keeps the formula pane empty.
    ''' </summary>
    Private mblnHide As Boolean
	
    Public Function ShowRuleSelect(ByRef rtSel As String, ByVal vRtId As String, ByVal objRules As cRuleQrys, ByVal vosRules As cRules) As System.Windows.Forms.DialogResult
        mRtId = vRtId
        mRules = objRules
        mosRules = vosRules
        ' Returns after the dialog closes, by which point the button handlers have set
        ' DialogResult and, on OK, sSel.
        MyBase.ShowAndReturn()
        Select Case DialogResult
            Case Windows.Forms.DialogResult.OK
                rtSel = sSel
        End Select
        Return DialogResult
    End Function
	
    Private Sub CancelButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton_Renamed.Click
        On Error GoTo hErr
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
        Exit Sub
hErr:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text)
    End Sub
	
    Private Sub frmRunRun_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo hErr
        ' With no id given, the first rule's RtId is used, so loadData still has a prefix to test.
        If Len(mRtId) = 0 And Not mRules Is Nothing Then
            If mRules.Count > 0 Then
                mRtId = mRules.Item(0).RtId
            End If
        End If
        Call GridInit()
        Call loadData()
hExit:
        grd.Refresh()
        Exit Sub
hErr:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text)
        Resume hExit
    End Sub

    Private Sub loadData()
        Dim N As Integer
        Dim i As Integer
        Dim oRule As cRuleQry
        Dim o_Rule As cRuleBase
        Dim osRule As String
        ' The prefix is the text before the first dot, or the whole id when there is no dot.
        N = InStr(1, mRtId, ".")
        If N = 0 Then
            osRule = mRtId
        Else
            osRule = Mid(mRtId, 1, N - 1)
        End If
        ' Wrapping both strings in dots matches whole items only: id "A.B" gives prefix "A", and
        ' path "X.A" becomes ".X.A.", which contains ".A.", so mblnHide is True; a path of "XA"
        ' would not match.
        N = InStr(1, "." + ReportDialogHelpers.LastExportPath + ".", "." + osRule + ".")
        mblnHide = N > 0
        Dim ob_Rules As New List(Of cRuleBase)
        For i = 0 To mRules.Count - 1
            oRule = mRules.Item(i)
            With oRule
                If .AppVBA Then Continue For
                ' Rules from mRules are kept only when their comma list Op contains the item 0;
                ' rules from mosRules below need the item 4 instead.
                If ItemExists(CStr(0), .Op, ",") Then
                    ob_Rules.Add(oRule)
                End If
            End With
        Next
        For i = 0 To mosRules.Count - 1
            o_Rule = mosRules.Item(i)
            With o_Rule
                If .AppVBA Then Continue For
                If ItemExists(CStr(4), .Op, ",") Then
                    ob_Rules.Add(o_Rule)
                End If
            End With
        Next
        ' Merges both sources into ascending AppOrder; the subtraction supplies the comparer's
        ' sign.
        ob_Rules.Sort(Function(X, Y)
                          Return X.AppOrder - Y.AppOrder
                      End Function)
        For i = 0 To ob_Rules.Count - 1
            o_Rule = ob_Rules.Item(i)
            grd.RowCount = grd.RowCount + 1
            ' Each row starts unchecked, and its description is blank when the whole set is hidden
            ' or the rule has AppHide.
            grd.SetRow(grd.RowCount - 1, False, o_Rule.RuleName, IIf(mblnHide Or o_Rule.AppHide, "", o_Rule.RuleDesc), o_Rule.RuleId, CInt(o_Rule.RuleType))
        Next i
        grd.AutoResizeColumns()
        grd.SelectedRow(0)
        ' Calling the handler directly makes the formula pane match row 0 right after loading.
        grd_SelectionChanged(grd, New System.EventArgs())
    End Sub
    Private Sub GridInit()
        'Set Data for Grid
        On Error GoTo hErr
        With grd
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("3306"), 610)
            .AddCol("")
            .AddCol("")
            .AddCol("RuleType")
            .ChkMultiSelect = True
        End With
        Exit Sub
hErr: ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text)
    End Sub
	
    Private Sub grd_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.SelectionChanged
        Dim sKey As String
        sKey = grd.Text(grd.CurrentRowIndex, 1)
        ' The pane is filled only for a real row that has a non-empty name, and only when
        ' descriptions are not hidden.
        If grd.CurrentRowIndex >= 0 And Len(sKey) > 0 And Not mblnHide Then
            RuleFormulaHelper.RenderRichText(txtRule, grd.Text(grd.CurrentRowIndex, 2))
            Label2.Text = "[" & sKey & "]" & DpiScaler.LocalizeText("R3304", "的公式内容")
        Else
            txtRule.Text = ""
            Label2.Text = DpiScaler.LocalizeText("R3304")
        End If
        ' Visibility changes only on a change of state, so the grid height shifts once per show or
        ' hide instead of on every selection.
        If txtRule.Text = "" Then
            If txtRule.Visible Then
                txtRule.Visible = False
                Label2.Visible = False
                Line1.Visible = False
                grd.Height = grd.Height + txtRule.Height + Label2.Height
            End If
        Else
            If Not txtRule.Visible Then
                txtRule.Visible = True
                Label2.Visible = True
                Line1.Visible = True
                grd.Height = grd.Height - txtRule.Height - Label2.Height
            End If
        End If
    End Sub

    Private Sub Apply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
        On Error GoTo hErr
        Dim i As Integer
        Dim sType As String
        Dim sSels As String = ""
        Dim sId As String = ""
        For i = 0 To grd.RowCount - 1
            sType = grd.Text(i, 3)
            If grd.Checked(i) Then
                ' Each checked row adds a leading comma: with rows 0 and 2 checked as "r1" and
                ' "r3", this gives ",r1,r3", and the Mid call below trims it to "r1,r3".
                sSels = sSels & "," & sType
            End If
        Next
        If Len(sSels) > 0 Then sSels = Mid(sSels, 2)
        ' When nothing is checked, the user gets a message and the dialog stays open.
        If Len(sSels) = 0 Then
            ObtaTor.ErrorControl.EchoMsg(DpiScaler.LocalizeText("R3308", "请先勾选要执行的公式。"))
            Exit Sub
        End If
        sSel = sSels
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        Exit Sub
hErr: ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text)
    End Sub

    Private Sub grd_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grd.CellContentClick

    End Sub
End Class
End Namespace
