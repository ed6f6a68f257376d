' Creates or edits a computed attachment field on a runtime table, either under a new name or
' bound to one of the table's virtual fields. ShowAndReturn stores the table and optional field
' and then shows the form modally. Load fills the bind list and prefills the controls. The OK
' handler validates through chkData, creates the field if none was passed, rejects name clashes,
' saves through the repository and adds the field to the table. Option Compare Text makes the
' string "=" comparisons here, including the duplicate-name lambda, ignore case.
Option Compare Text

Imports VB = Microsoft.VisualBasic

Namespace ObtaTor
Public Class frmDgn_AttchFldCompute
    Private mrtTable As ESRtTable
    Private mrtFld As ESAttchField
    ''' <summary>
    ''' Callers should open the form through this method so that mrtTable is set before Load reads
    ''' it. Passing Nothing for rtFld means a new field is built when OK is pressed.
    ''' </summary>
    Public Overloads Function ShowAndReturn(
                        rtTable As ESRtTable,
                        Optional rtFld As ESAttchField = Nothing) As DialogResult
        mrtTable = rtTable
        mrtFld = rtFld

        Dim D = Me.ShowDialog
        If D = Windows.Forms.DialogResult.OK Then

        End If
        Return D
    End Function

    Private Sub btnExpr_Click(sender As Object, e As EventArgs) Handles btnExpr.Click
        Try
            Dim Exp$ = Me.txtExpr.Text
            Dim bOk As Boolean = False
            Dim dataType As Enum_ExpDataType = Enum_ExpDataType.none
            Dim useFor As Enum_esExpUseFor = Enum_esExpUseFor.Attch
            Dim returnAs As Enum_ExpDataType = Enum_ExpDataType.Para
            Dim retExactExpName As String = ""
            ' If the expression dialog returns False, the box keeps its old text; otherwise it
            ' takes the value Exp holds after the call.
            If Not CMControl.ShowExpDialog(Exp, bOk, dataType, useFor, returnAs, mrtTable.Name, "", "", False, 0, "", "", retExactExpName, False) Then Return
            Me.txtExpr.Text = Exp
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try

    End Sub


    Private Sub frmDgn_AttchFldCompute_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The label and combo are placed over the name controls, so setAttchType only has to
            ' toggle visibility at the same spot.
            lblFldName.Location = lblName.Location
            cboFlds.Location = txtName.Location
            ' The handler fires only if the state actually changes. When it does, it unchecks the
            ' bind option and shows the name box.
            rboAttch.Checked = True
            cboFlds.Items.Clear()
            Dim bindId As Integer = 0
            If Not mrtFld Is Nothing Then
                bindId = mrtFld.BindRtfId
            End If
            With mrtTable
                ' Only virtual fields are offered, and a field already bound by an attachment
                ' field is skipped. The exception is the field bound to the one being edited. For
                ' example, editing a field bound to Id 5 still lists field 5.
                For Each rtFld As ESRtField In .Fields
                    If Not rtFld.IsVirtual Then Continue For
                    If bindId <> rtFld.Id Then
                        Dim rtAttchFlds = mrtTable.AttchFields
                        If rtAttchFlds.Exists(Function(aft) aft.BindRtfId = rtFld.Id) Then Continue For
                    End If
                    cboFlds.AddItem(rtFld.Id, rtFld.Name, True)
                Next
            End With
            If Not mrtFld Is Nothing Then
                txtName.Text = mrtFld.Name
                txtExpr.Text = mrtFld.AttchExpr
                ' A BindRtfId of 0 means new-name mode; any other value switches to bind mode and
                ' selects that field in the combo.
                If mrtFld.BindRtfId <> 0 Then
                    rboAttchBind.Checked = True
                    cboFlds.ItemData = mrtFld.BindRtfId
                End If
            End If
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Returns False after showing a message and focusing the offending control. In new-name mode
    ''' the name is stripped of special characters and written back to the box before it is
    ''' validated. In bind mode an ItemData of 0 means nothing is selected. An expression is
    ''' required in both modes.
    ''' </summary>
    Private Function chkData()
        Dim bOk As Boolean = True
        If rboAttch.Checked Then
            bOk = Not String.IsNullOrWhiteSpace(txtName.Text)
            If Not bOk Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R87204", "请输入字段名"))
                Me.txtName.Focus()
                Return False
            Else
                Dim txt = NameValidator.StripSpecialChars(txtName.Text, "")
                txtName.Text = txt
                Dim eMsg As String = ""
                If Not NameValidator.ValidateObjectName(txt, eMsg) Then
                    ErrorControl.EchoMsg(eMsg)
                    Me.txtName.Focus()
                    Return False
                End If
            End If
        Else '绑定字表未创建字段
            Dim bindId As Integer = cboFlds.ItemData
            If bindId = 0 Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R87219", "请选择绑定字段"))
                Me.cboFlds.Focus()
                Return False
            End If
        End If
        bOk = Not String.IsNullOrWhiteSpace(txtExpr.Text)
        If Not bOk Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R87205", "请输入计算公式"))
            Me.txtExpr.Focus()
            Return False
        End If
        Return True
    End Function
    Private Sub cmdCal_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        Try
            If Not chkData() Then Return
            If mrtFld Is Nothing Then
                mrtFld = New ESAttchField
                mrtFld.RtId = mrtTable.RtId
                mrtFld.RttId = mrtTable.Id
                mrtFld.AttchType = CESEnum_AttchFldType.AutoCal
                ' New fields are numbered after all existing fields. For example, 10 fields and 2
                ' attachment fields give No = 13.
                mrtFld.No = mrtTable.Fields.Count + mrtTable.AttchFields.Count + 1
            End If
            ' The chosen mode sets either the name or the bind id and clears the other, so an
            ' edited field can switch modes.
            If rboAttch.Checked Then
                mrtFld.Name = Me.txtName.Text.Trim
                mrtFld.BindRtfId = 0
            Else
                ' A bound field keeps an empty name, so the name checks below run only in
                ' new-name mode.
                mrtFld.Name = ""
                mrtFld.BindRtfId = Me.cboFlds.ItemData
            End If

            mrtFld.AttchExpr = Me.txtExpr.Text.Trim
            If rboAttch.Checked Then
                ' A new name must not match an ordinary field's name or alias on the table.
                If Not mrtTable.Fields.FindByNameOrAlias(mrtFld.Name) Is Nothing Then
                    ErrorControl.EchoMsg(DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("R25673", "字段名 @ 在数据表 @ 上已定义成其他字段或者别名，请重新输入名称。"),
                               New Object() {mrtFld.Name, mrtTable.Name}))
                    Return
                End If
            End If
            ' Nor may it match another attachment field. The Id test skips the field itself when
            ' it is being edited.
            If rboAttch.Checked AndAlso mrtTable.AttchFields.Exists(Function(aft) aft.Name = mrtFld.Name AndAlso aft.Id <> mrtFld.Id) Then
                ErrorControl.EchoMsg(DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("R25673", "字段名 @ 在数据表 @ 上已定义成其他字段或者别名，请重新输入名称。"),
                           New Object() {mrtFld.Name, mrtTable.Name}))
                Return
            End If
            ' On a failed save the dialog stays open and mrtFld stays assigned, so a retry reuses
            ' that object rather than creating another.
            Dim svr As New ESAttchFieldRepo
            svr.Connect(SessionContext.ConnState, "", "")
            If Not svr.Save(mrtFld) Then
                ErrorControl.EchoError(svr, 0)
                Return
            End If
            ' A new field joins the table only once it is valid and saved.
            If Not mrtTable.AttchFields.Contains(mrtFld) Then mrtTable.AttchFields.Add(mrtFld)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Try

            ' Cancel only closes the dialog; it does not save the field or add it to the table.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' True shows the bind label and combo and hides the name label and box; False does the
    ''' reverse.
    ''' </summary>
    Private Sub setAttchType(attchField As Boolean)
        lblName.Visible = Not attchField
        lblFldName.Visible = attchField
        txtName.Visible = Not attchField
        cboFlds.Visible = attchField
    End Sub
    ''' <summary>
    ''' 选择全新字段
    ''' </summary>
    Private Sub rboAttch_CheckedChanged(sender As Object, e As EventArgs) Handles rboAttch.CheckedChanged
        Try
            ' The two handlers set each other, and the loop stops because setting Checked to its
            ' current value raises no event.
            rboAttchBind.Checked = Not rboAttch.Checked
            setAttchType(rboAttchBind.Checked)
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' 选择绑定到本表上的未创建字段
    ''' </summary>
    Private Sub rboAttchBind_CheckedChanged(sender As Object, e As EventArgs) Handles rboAttchBind.CheckedChanged
        Try
            ' This mirrors rboAttch_CheckedChanged, so exactly one option stays checked whichever
            ' button the user clicks.
            rboAttch.Checked = Not rboAttchBind.Checked
            setAttchType(rboAttchBind.Checked)
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub
End Class
End Namespace
