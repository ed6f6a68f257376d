' Runs a four-page wizard that copies an existing report template into a new template with a new
' number, name and class. The tables, rules and workflow can optionally come along. ShowAndReturn
' loads the source template and opens the dialog; Load fills the table grid, the rule grid and the
' workflow fields from it. cmdNext and cmdBack move mintStep between pages 0 and 3, and showTag
' decides whether the shown page is the last one. OK on the last page runs SaveAsTemplate, which
' creates the new template and then calls SaveTables, SaveRules and SaveWorkFlow in that order.
' SaveTables builds the old:new table-name map in mstrNewOldDtNmDf, and each later step uses it,
' together with the name columns of gridTab, to rewrite table references in the copied ACL, lock
' expression, rule XML and workflow XML.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System.Xml
Imports ESCore3_x64

Imports CLDBCommon_x64

Imports ClESRule_x64
Imports Ocx11


Namespace ObtaTor
''' <summary>
''' The DialogResult this form sets in cmdOK_Click is what ShowAndReturn turns into its own return
''' value.
''' </summary>
Public Class frmDgn_TmpSaveAs
    Inherits BaseDialogForm

    Const ctlFrameX As Integer = 3
    Const ctlFrameTop As Integer = 552
    Const ctlFrameWidth As Integer = 860


    Const constColorHighLight As Integer = 16776960 'RGB(0,255,255)

    Const conChkTmp As Integer = 1
    Const conChkRuleBase As Integer = 2
    Const conChkRule As Integer = 3
    Const conChkWorkFlow As Integer = 4

    Const StepSet As Integer = 5
    Const conStepTmp As Integer = 1
    Const conStepRule As Integer = 2
    Const conStepWorkFlow As Integer = 3
    Const conStepTag As Integer = 4
    Const conStepRes As Integer = 5
    Const conStepDone As Integer = 6

    Const nRuleBaseTypeHeight As Integer = 20

    ''' <summary>
    ''' True while the shown page is the wizard's last one, as computed by showTag. cmdOK_Click
    ''' saves only in that state and on every other page treats OK as leaving without saving.
    ''' SaveAsTemplate also sets it after a completed save.
    ''' </summary>
    Private mblResult As Boolean
    ''' <summary>
    ''' Id of the newly created template, set by SaveAsTemplate right after FromSXml succeeds.
    ''' SaveTables, SaveRules and SaveWorkFlow attach their copies to it, and ShowAndReturn hands it
    ''' back to the caller.
    ''' </summary>
    Private mstrNewRtId As String
    ''' <summary>
    ''' Id of the source template, set by ShowAndReturn before ShowDialog. The helpers called from
    ''' Load read it to fetch the source tables, rules and workflow, so it must be set before the
    ''' form loads.
    ''' </summary>
    Private input_rtId As String
    ''' <summary>
    ''' Set to True only by setWorkFlowSubTitle, when the source has a workflow with a non-zero PId.
    ''' It decides whether chkWorkFlow can be enabled and whether SaveAsTemplate calls SaveWorkFlow.
    ''' </summary>
    Private mblHaveWorkFlow As Boolean
    ''' <summary>
    ''' Number of pages one click of Next or Back moves: 0 stays on the page, 1 goes to the
    ''' neighbouring page, and 2 jumps over the rules page.
    ''' </summary>
    Private mact As Integer
    ''' <summary>
    ''' Source template, replaced in ShowAndReturn by the one loaded by id. Its RtName is the text
    ''' that setClsInfo and map replace when they propose new table names, and UpdateRulesXml
    ''' compares rule targets against it.
    ''' </summary>
    Private mcTmp As New cTmp

    ''' <summary>
    ''' Tables of the source template, filled by showSubTitle; SaveTables looks each one up by its
    ''' old name.
    ''' </summary>
    Private mtltbSource As New ESRtTables
    ''' <summary>
    ''' Tables created by SaveTables for the new template; its second pass looks them up again by
    ''' their new name before it applies field properties.
    ''' </summary>
    Private mtltbNew As New ESRtTables
    Private mprRtTable As New ESRtTableRepo

    ''' <summary>
    ''' Target template, created fresh in SaveAsTemplate and filled by mcTmpRepo.FromSXml.
    ''' </summary>
    Private mcTmpNew As cTmp
    Private mcTmpRepo As New cTmpRepo

    ''' <summary>
    ''' Rules of the source template as loaded by setRuleSubTitle; the rows of grdRules are filled
    ''' in the order of this collection.
    ''' </summary>
    Private eblTmpRules As New cRules
    Private mcRuleDs As New cRuleBaseRepo

    ''' <summary>
    ''' Rules to copy; SaveRules takes eblTmpRules and removes the rules whose rows are unchecked.
    ''' </summary>
    Private eblnRules As New cRules

    Private mcWorkFlow As New cWorkflow
    Private mcWorkFlowRepo As New cWorkflowRepo

    ''' <summary>
    ''' Its ChangeExpWithNewDtDfNames is called throughout with mstrNewOldDtNmDf to rewrite
    ''' expressions that name renamed tables.
    ''' </summary>
    Private mCESExpresstion As New ClESRule.CESExpresstion

    ''' <summary>
    ''' Comma-separated oldName:newName pairs for the tables whose name changed, rebuilt at the
    ''' start of SaveTables. For example, renaming Sales_Dt to Orders_Dt while keeping Items gives
    ''' "Sales_Dt:Orders_Dt". Every expression rewrite after SaveTables is guarded by a test that
    ''' this list is not empty.
    ''' </summary>
    Private mstrNewOldDtNmDf As String
    ''' <summary>
    ''' Class the new template is filed under. It starts as the source template's class and can be
    ''' changed with SelectTmpClassButton, and SaveAsTemplate writes both values into the new
    ''' template's XML.
    ''' </summary>
    Private mintClassId As Integer
    Private mstrClsFullName As String
    ''' <summary>
    ''' Current wizard page, 0 to 3, matching picPage0 to picPage3. cmdNext validates the number and
    ''' name on page 0 and the table names on page 1, the rule choice lives on page 2, and the
    ''' workflow name on page 3.
    ''' </summary>
    Private mintStep As Integer


    Sub New()


        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Rules and workflow can only be copied together with the tables. Unchecking the tables
    ''' therefore clears and locks both boxes, and rechecking it re-enables rules but re-enables
    ''' workflow only when the source has one.
    ''' </summary>
    Private Sub chkTable_CheckStateChanged_Renamed(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles chkTable.CheckStateChanged

        If chkTable.CheckState = CheckState.Unchecked Then
            chkRule.Checked = False
            chkWorkFlow.Checked = False
            chkRule.Enabled = False
            chkWorkFlow.Enabled = False

        Else
            chkRule.Enabled = True
            chkWorkFlow.Enabled = mblHaveWorkFlow
        End If

        ' The last page may have changed (for example, page 0 without tables is final), so showTag
        ' recomputes the buttons.
        showTag()
    End Sub

    ''' <summary>
    ''' Goes back one page, or two pages from the workflow page when rules are not copied. This
    ''' mirrors the jump cmdNext_Click makes from page 1.
    ''' </summary>
    Private Sub cmdBack_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdBack.Click
        On Error GoTo CtlError
        mact = 1

        ' Example: tables and workflow are checked but rules are not. Next went from 1 to 3, so
        ' Back from 3 subtracts 2 and returns to page 1.
        If mintStep = 3 And chkRule.Checked = False Then mact = 2

        If mintStep > 0 Then
            mintStep = mintStep - mact
            showTag()
        End If

        Exit Sub
CtlError:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Return
    End Sub

    ''' <summary>
    ''' Validates the current page and advances mintStep by mact. Next is only enabled when showTag
    ''' found a further page, so mact stays 0 only if validation stops the move.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdNext.Click

        On Error GoTo CtlError

        mact = 0

        Select Case mintStep
            Case 0
                ' A positive result means the number or name was rejected. Code 4 puts focus on
                ' the number box, 5 on the name box, and any other positive code just stops on
                ' page 0.
                Dim iRet As Integer = ReportDialogHelpers.ValidateTemplateUnique(txtRepNo.Text, txtRepName.Text, False, "")
                If iRet > 0 Then
                    Select Case iRet
                        Case 4
                            txtRepNo.Focus()
                        Case 5
                            txtRepName.Focus()
                        Case Else

                    End Select
                    Exit Sub
                End If

                If chkTable.Checked = True Then
                    mact = 1
                    ' Proposed table names are written into every row each time page 0 is left, so
                    ' names typed on page 1 earlier are replaced.
                    setClsInfo()
                End If

            Case 1
                ' Table names must pass before page 1 is left. From there the rules page comes
                ' next, or the workflow page directly (mact = 2) when only the workflow is chosen.
                If CheckNewTableNames() = False Then Return
                If chkRule.Checked = True Then
                    mact = 1
                ElseIf chkWorkFlow.Checked = True Then
                    mact = 2
                    ' The process name defaults to the new template name each time the workflow
                    ' page is entered from either page 1 or page 2.
                    txtProcName.Text = txtRepName.Text
                End If
            Case 2
                If chkWorkFlow.Checked = True Then
                    mact = 1
                    txtProcName.Text = txtRepName.Text
                End If
        End Select
        mintStep = mintStep + mact
        showTag()
        Exit Sub
CtlError:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Return
    End Sub

    ''' <summary>
    ''' Cleans and checks each editable new table name in gridTab and returns False when the wizard
    ''' or the save must not go on. Each rejected name raises an error, which the handler reports
    ''' and turns into False. Rows whose new name equals the old one are gathered, and the user
    ''' decides once, with OK or Cancel, whether to keep them.
    ''' </summary>
    Private Function CheckNewTableNames() As Boolean

        Dim iRow As Integer
        Dim iRowCount As Integer
        Dim nRow As Integer
        Dim strSameRows As String = ""
        Dim strNewTableName As String
        Dim strOldTableName As String
        Dim strErrMsg As String = ""

        On Error GoTo CtlError

        iRowCount = gridTab.RowCount
        For iRow = 1 To iRowCount

            With gridTab
                strOldTableName = .Text(iRow - 1, 1)
                ' The cleaned name is written back so the grid shows exactly the name that is
                ' being checked.
                strNewTableName = NameValidator.StripSpecialChars(.Text(iRow - 1, 2), "")
                .Text(iRow - 1, 2) = strNewTableName

                ' Rows with a value in column 4, the DsName filled by showSubTitle, are not
                ' checked; setClsInfo keeps their source name.
                If .Text(iRow - 1, 4) = "" Then
                    If strOldTableName = strNewTableName Then

                        ' An unchanged name is not an error yet. Its 1-based row number is added
                        ' to the list, so rows 2 and 5 give "2,5".
                        If strSameRows = "" Then
                            strSameRows = CStr(iRow)
                        Else
                            strSameRows = strSameRows & "," & CStr(iRow)
                        End If
                    Else
                        ' A duplicate is looked for only among earlier rows. If rows 2 and 4 carry
                        ' the same name, the error is raised while row 4 is checked and names both
                        ' rows.
                        For nRow = 1 To iRow - 1
                            If strNewTableName = .Text(nRow - 1, 2) Then Err.Raise(-2147194293, , ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R27211"), iRow, strNewTableName, nRow))
                        Next

                        ' The validator's own reason is appended to the message after the row and
                        ' name.
                        If NameValidator.ValidateTableName(strNewTableName, strErrMsg) = False Then
                            gridTab.SelectedRow(iRow - 1)
                            Err.Raise(-2147194286, , ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R27218"), iRow, strNewTableName) & strErrMsg)
                        End If

                        ' Also rejects a name that TemplateService reports as already used by an
                        ' existing table; the row is selected first so the user sees which one.
                        If TemplateService.TableNameExists(strNewTableName) = True Then
                            gridTab.SelectedRow(iRow - 1)
                            Err.Raise(-2147194285, , ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R27219"), iRow, strNewTableName))
                            Exit Function
                        End If
                    End If
                End If
            End With
        Next
        ' Reached only when every changed name passed. The single question covers all unchanged
        ' rows, and Cancel keeps the user on the page.
        If strSameRows <> "" Then

            If MsgBox(ErrorControl.GetErrMsg(DpiScaler.LocalizeText(27220), strSameRows) & vbCrLf & DpiScaler.LocalizeText("R27221"), MsgBoxStyle.OkCancel, DpiScaler.LocalizeText("R27222")) = MsgBoxResult.Ok Then
                Return True
            Else
                Return False
            End If
        End If

        Return True

CtlError:
        CheckNewTableNames = False
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Return CheckNewTableNames

    End Function

    ''' <summary>
    ''' Saves only when showTag marked the page as last (mblResult). On any other page OK asks for
    ''' confirmation and then closes without saving, which ShowAndReturn reports as Cancel.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdOK.Click
        On Error GoTo CtlError
        Dim strChangeInfo As String
        Dim strCapt As String = DpiScaler.LocalizeText("R27222")


        ' On a page that is not the last one, answering No leaves the dialog open on the same
        ' page.
        If mblResult = False Then
            strChangeInfo = DpiScaler.LocalizeText("R27223")
            If MsgBox(strChangeInfo, MsgBoxStyle.YesNo + MsgBoxStyle.Question, strCapt) = MsgBoxResult.Yes Then
                mblResult = False
                Me.Close()
            End If
            Exit Sub
        Else
            ' When page 1 is the last page, Next was never pressed there, so the table names are
            ' checked here before anything is written.
            If mintStep = 1 Then If CheckNewTableNames() = False Then Return
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            If SaveAsTemplate() = True Then
                strChangeInfo = DpiScaler.LocalizeText("R27224")
                ErrorControl.EchoMsg(strChangeInfo)
                ' Setting DialogResult closes the modal dialog; ShowAndReturn reads this value
                ' after ShowDialog returns.
                Me.DialogResult = DialogResult.OK
                Exit Sub
            End If


        End If
' Reached when SaveAsTemplate returned False, having already reported its error, or after an error
' in this method. The dialog stays open so the user can retry or cancel.
CtlExit:
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Exit Sub
CtlError:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume CtlExit
    End Sub

    ''' <summary>
    ''' Stacks the four page panels on the same spot, fills the controls from the source template
    ''' loaded by ShowAndReturn, and shows page 0. If anything fails, Back and Next are disabled so
    ''' the wizard cannot continue.
    ''' </summary>
    Private Sub frmDgn_TmpSaveAs_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        On Error GoTo CtlError
        Label2.Text = DpiScaler.LocalizeText(Label2.Tag)
        mblResult = False
        mblHaveWorkFlow = False
        ' picPage0 is placed first, and the other three panels copy its bounds so only the visible
        ' one matters.
        picPage0.SetBounds(1, 30, picPage0.Width, picPage0.Height)
        picPage0.BorderStyle = BorderStyle.None
        picPage1.SetBounds(picPage0.Left, picPage0.Top, picPage0.Width, picPage0.Height)
        picPage1.BorderStyle = BorderStyle.None
        picPage2.SetBounds(picPage0.Left, picPage0.Top, picPage0.Width, picPage0.Height)
        picPage2.BorderStyle = BorderStyle.None
        picPage3.SetBounds(picPage0.Left, picPage0.Top, picPage0.Width, picPage0.Height)
        picPage3.BorderStyle = BorderStyle.None
        mintStep = 0
        TmpClassTextBox.Text = mcTmp.ClassFullName
        mintClassId = mcTmp.ClassId
        mstrClsFullName = mcTmp.ClassFullName
        showTag()
        showSubTitle()
        setWorkFlowSubTitle()
        ' The workflow box starts checked whenever the source has a workflow and stays disabled
        ' otherwise.
        chkWorkFlow.Enabled = mblHaveWorkFlow
        If mblHaveWorkFlow Then
            chkWorkFlow.Checked = True
        Else
            chkWorkFlow.Checked = False
        End If

        ' Loaded last, so it also settles chkRule's checked and enabled state. An exception from
        ' getRuleTypeName for an unlisted rule type ends up in this method's handler.
        setRuleSubTitle()
CtlExit:
        Exit Sub
CtlError:
        cmdBack.Enabled = False
        cmdNext.Enabled = False
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume CtlExit
    End Sub

    ''' <summary>
    ''' Shows only the panel for mintStep and recomputes the title, the Back and Next state and the
    ''' meaning of OK. A page is the last one when nothing after it is selected: page 0 without
    ''' tables, page 1 without rules and workflow, page 2 without workflow, or page 3.
    ''' </summary>
    Private Sub showTag()
        On Error GoTo CtlError

        picPage0.Visible = False
        picPage1.Visible = False
        picPage2.Visible = False
        picPage3.Visible = False
        Select Case mintStep
            Case 0
                picPage0.Visible = True
            Case 1
                picPage1.Visible = True
            Case 2
                picPage2.Visible = True
            Case 3
                picPage3.Visible = True
        End Select
        ' The shown page number does not count a skipped rules page. Step 3 with rules unchecked
        ' shows 3 instead of 4.
        Me.Text = ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R27225"), mintStep + 1 - IIf(mintStep = 3 AndAlso chkRule.Checked = False, 1, 0))

        ' The conditions use And, not AndAlso, so every check box is read on each call.
        If mintStep = 3 Or
            (mintStep = 0 And chkTable.Checked = False) Or
            (mintStep = 1 And chkRule.Checked = False And chkWorkFlow.Checked = False) Or
            (mintStep = 2 And chkWorkFlow.Checked = False) Then
            mblResult = True
            cmdOK.Text = DpiScaler.LocalizeText("R27226")
        Else
            mblResult = False
            cmdOK.Text = DpiScaler.LocalizeText("R27208")
        End If

        ' Back is only available after page 0, and Next only while a later page exists.
        cmdBack.Enabled = (mintStep > 0)
        cmdNext.Enabled = (Not mblResult)
        Me.Refresh()

        Exit Sub
CtlError:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' Proposes a new name for each source table in column 2, based on the new template name.
    ''' Example: with source template Sales and new name Orders, Sales_Dt becomes Orders_Dt (the
    ''' replace ignores case). A name without Sales, such as Items in row 3, becomes Orders_3, so it
    ''' still differs from the source. Rows with a column 4 value keep their old name.
    ''' </summary>
    Private Sub setClsInfo()

        Dim iRow As Integer
        Dim iRowCount As Integer

        Dim strOldTableName As String
        Dim strNewTableName As String

        iRowCount = gridTab.RowCount

        For iRow = 1 To iRowCount
            With gridTab
                strOldTableName = .Text(iRow - 1, 1)

                If .Text(iRow - 1, 4) = "" Then
                    strNewTableName = Replace(strOldTableName, mcTmp.RtName, txtRepName.Text, 1, -1, CompareMethod.Text)

                    ' Only when the template name did not occur in the table name; the row number
                    ' keeps proposals unique within the grid.
                    If strOldTableName = strNewTableName Then strNewTableName = txtRepName.Text & "_" & CStr(iRow)

                Else
                    strNewTableName = strOldTableName
                End If
                .Text(iRow - 1, 2) = strNewTableName
            End With
        Next

    End Sub

    ''' <summary>
    ''' Builds the table grid columns and adds one row per source table. Each row holds the name in
    ''' column 1, an empty new name, the created flag as 1 or 0 in column 3 and DsName in column 4.
    ''' CheckNewTableNames, setClsInfo, SaveTables and the XML update routines read these positions
    ''' back.
    ''' </summary>
    Private Sub showSubTitle()
        On Error GoTo CtlError

        setTabSubTitle()
        mprRtTable.Connect(SessionContext.ConnState, "", "")
        mtltbSource = mprRtTable.GetAll(input_rtId, True, False, True, False)
        ' A Nothing result means the repository failed, so its own error number and text are shown
        ' instead of Err.
        If mtltbSource Is Nothing Then
            ErrorControl.EchoError(mprRtTable.ErrNumber, mprRtTable.ErrDescription, "", True, 0)
            Exit Sub
        End If

        Dim iRow As Integer
        Dim nRowCount As Integer
        Dim tbFirst As ESRtTable

        nRowCount = mtltbSource.Count

        ' The grid row index equals the index in mtltbSource, but SaveTables finds tables by name
        ' and does not rely on this order.
        gridTab.RowCount = nRowCount
        For iRow = 0 To nRowCount - 1
            tbFirst = mtltbSource.Item(iRow)
            gridTab.SetRow(iRow, tbFirst.Name, "", IIf(tbFirst.Created, 1, 0), tbFirst.DsName(False))
        Next

CtlExit:

        tbFirst = Nothing

        Exit Sub

CtlError:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume CtlExit

    End Sub

    ''' <summary>
    ''' Defines the grid columns in the order the rest of the form indexes them: source name
    ''' (read-only), new name (editable), created check, a zero-width DsName column, and the mapping
    ''' check.
    ''' </summary>
    Private Sub setTabSubTitle()

        With gridTab
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R27228"), 140, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.GSEdit_textRO, ControlLibrary.MyGrid.CESEnum_GridColDataType.DType_Char, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R27229"), 140, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.GSEdit_textEdit, ControlLibrary.MyGrid.CESEnum_GridColDataType.DType_Char, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R27230"), 60, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.GSEdit_check, ControlLibrary.MyGrid.CESEnum_GridColDataType.DType_Char, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R27231"), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.GSEdit_textRO, ControlLibrary.MyGrid.CESEnum_GridColDataType.DType_Char, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            ' Mapping check column; gridTab_CellContentClick and gridTab_CheckBoxHeaderClicked
            ' react to it as column 5.
            .AddCol(DpiScaler.LocalizeText("R38119", "映射"), 60, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.GSEdit_check, ControlLibrary.MyGrid.CESEnum_GridColDataType.DType_Char, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        End With

    End Sub

    ''' <summary>
    ''' Lists every rule of the source template in grdRules, disabled rules included, with the
    ''' ruleId in a zero-width last column that SaveRules uses to remove rules. All rows start
    ''' checked. When there are no rules, chkRule is cleared and disabled, so cmdNext never shows
    ''' the rules page.
    ''' </summary>
    Private Sub setRuleSubTitle()
        Dim i As Integer
        Dim RuleType As CESType_FilterRule
        With grdRules
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R27232"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.GSEdit_textRO, ControlLibrary.MyGrid.CESEnum_GridColDataType.DType_Char, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R27233"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.GSEdit_textRO, ControlLibrary.MyGrid.CESEnum_GridColDataType.DType_Char, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R27234"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.GSEdit_textRO, ControlLibrary.MyGrid.CESEnum_GridColDataType.DType_Char, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("ruleId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.GSEdit_textRO, ControlLibrary.MyGrid.CESEnum_GridColDataType.DType_Char, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        End With

        mcRuleDs.Connect(SessionContext.ConnState, "", "")
        RuleType = New CESType_FilterRule
        ' Filter: any super rule type, only the source template's rules, disabled rules included.
        With RuleType
            .SuperRuleType = Enum_SuperRuleType.SRT_undefined
            .rtIds = input_rtId
            .ContainDisabled = True
        End With

        eblTmpRules = mcRuleDs.GetAll(RuleType)

        If eblTmpRules Is Nothing Then
            Call ErrorControl.EchoError(mcRuleDs.ErrNumber, "", mcRuleDs.ErrDescription, True, 0)
            Exit Sub
        End If
        ' The collection is Nothing only after a failed query, which is reported above; in that
        ' case the check box is left as it was.
        If eblTmpRules.Count = 0 Then
            chkRule.Checked = False
            chkRule.Enabled = False
        Else
            chkRule.Checked = True
            i = eblTmpRules.Count
            With grdRules
                .RowCount = i
                For l As Integer = 0 To i - 1
                    grdRules.SetRow(l, eblTmpRules.Item(l).RuleName, getRuleTypeName(eblTmpRules.Item(l).RuleType), ReportDialogHelpers.ConvertCodesToNames(eblTmpRules.Item(l).Op), eblTmpRules.Item(l).RuleId)
                    .Checked(l) = True
                Next
            End With

        End If

    End Sub

    ''' <summary>
    ''' Maps a rule type to the localized text shown in the rule grid's type column. A type not
    ''' listed here throws, which stops the rule grid from being filled and is reported by Load's
    ''' handler.
    ''' </summary>
    Private Function getRuleTypeName(tp As Enum_RuleType) As String
        Dim strTypeName As String = ""
        Select Case tp
            Case Enum_RuleType.RT_GetData : strTypeName = DpiScaler.LocalizeText("R36343", "提数")
            Case Enum_RuleType.RT_ModiData : strTypeName = DpiScaler.LocalizeText("R36345", "修改")
            Case Enum_RuleType.RT_NewRtf : strTypeName = DpiScaler.LocalizeText("R36348", "新建报表")
            Case Enum_RuleType.RT_AppendDt : strTypeName = DpiScaler.LocalizeText("R36346", "补充明细")
            Case Enum_RuleType.RT_DeleteDt : strTypeName = DpiScaler.LocalizeText("R36347", "删除明细")
            Case Enum_RuleType.RT_NewSMS : strTypeName = DpiScaler.LocalizeText("R36350", "新建短信")
            Case Enum_RuleType.RT_NewEMail : strTypeName = DpiScaler.LocalizeText("R36351", "新建邮件")
            Case Enum_RuleType.RT_Clear : strTypeName = DpiScaler.LocalizeText("R36349", "删除表单")
            Case Enum_RuleType.RT_GetApproval : strTypeName = DpiScaler.LocalizeText("R36354", "新建消息")
            Case Enum_RuleType.RT_CADReader : strTypeName = "CADReader"
            Case Enum_RuleType.RT_NewWord : strTypeName = DpiScaler.LocalizeText("R36362", "新建word")
            Case Enum_RuleType.RT_OpenApi_Get : strTypeName = DpiScaler.LocalizeText("36376", "OpenApi 查询")
            Case Enum_RuleType.RT_OpenApi_Call : strTypeName = DpiScaler.LocalizeText("36377", "OpenApi 调用")
            Case Enum_RuleType.RT_SetUser : strTypeName = DpiScaler.LocalizeText("25228", "设置用户")
            Case Enum_RuleType.RT_GetSqlData : strTypeName = DpiScaler.LocalizeText("R86900", "存储过程/函数查询")
            Case Enum_RuleType.RT_ExecSql : strTypeName = DpiScaler.LocalizeText("R86901", "执行存储过程/函数")
            Case Else : Throw New Exception("Unknown type")
        End Select
        Return strTypeName
    End Function

    ''' <summary>
    ''' Loads the source workflow into mcWorkFlow and fills in the process name and description.
    ''' mcWorkFlow is kept so SaveWorkFlow can serialise it later.
    ''' </summary>
    Private Sub setWorkFlowSubTitle()
        On Error GoTo ctlError
        txtProcName.Text = ""
        txtProcDesc.Text = ""
        mcWorkFlowRepo.Connect(SessionContext.ConnState, "", "")
        mcWorkFlow = mcWorkFlowRepo.GetOne(input_rtId, False, True, False, False)
        ' This repository reports failure through ErrNumber and not through a Nothing result, so
        ' the failure is turned into an error here.
        If (mcWorkFlowRepo.ErrNumber <> 0) Then
            Err.Raise(mcWorkFlowRepo.ErrNumber, , mcWorkFlowRepo.ErrDescription)
        End If
        ' A PId of 0 is taken to mean the source has no workflow, in which case the text boxes
        ' stay empty.
        If (mcWorkFlow.PId <> 0) Then
            mblHaveWorkFlow = True
            txtProcName.Text = mcWorkFlow.PName
            txtProcDesc.Text = mcWorkFlow.PDesc
        End If

        Exit Sub
ctlError:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' Creates the new template and copies the selected parts in a fixed order: properties,
    ''' designers, sheet file, tables, ACL, lock expression, rules and workflow. Returns True only
    ''' when it gets through the whole chain. Errors up to and including the ACL and lock steps are
    ''' reported here and return False.
    ''' </summary>
    Private Function SaveAsTemplate() As Boolean
        Dim nRow As Integer
        Dim xmlDoc As XmlDocument
        Dim xmlNoderoot As XmlElement

        Dim strTmplocalPath As String
        Dim strRtId As String
        Dim strUniqueMsg As String
        Dim strLockExp As String
        Dim strRtNo As String
        Dim strRtName As String

        Dim deAcl As cBODesignAcl
        Dim acl As AclList
        Dim de As cBODesignAci
        Dim aci As AclEntry

        xmlDoc = New XmlDocument
        xmlDoc.XmlResolver = Nothing
        xmlNoderoot = Nothing
        acl = New AclList

        On Error GoTo CtlError

        mcTmpNew = New cTmp
        mcTmpRepo.Connect(SessionContext.ConnState, "", "")

        strTmplocalPath = DBHelper.GetKKWkDir(SessionContext.ConnState, "")

        Dim MyXml As String
        ' The source template's properties, serialised to XML, are the base of the copy; only the
        ' identity attributes are overwritten below.
        MyXml = mcTmp.ToXml(strTmplocalPath)


        xmlDoc.LoadXml(MyXml)

        xmlNoderoot = xmlDoc.DocumentElement
        ' Ensures SetAttribute below always has an element to write to.
        If xmlNoderoot Is Nothing Then xmlNoderoot = xmlDoc.CreateElement("TmpProp")

        strRtNo = Trim(txtRepNo.Text)
        strRtName = Trim(txtRepName.Text)

        ' The checks run on trimmed values, so a number made only of spaces counts as blank.
        If strRtNo = "" Then Err.Raise(-2147184797, , DpiScaler.LocalizeText("36707"))
        ' Both limits match the MaxLength of 50 set on the two text boxes.
        If Len(strRtNo) > 50 Then Err.Raise(-2147184792, , ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R36712", "模板编号长度不能大于 @ 个字符"), 50))

        If strRtName = "" Then Err.Raise(-2147184796, , DpiScaler.LocalizeText(36708))
        If Len(strRtName) > 50 Then Err.Raise(-2147184791, , ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R36713", "模板名称长度不能大于 @ 个字符"), 50))

        strUniqueMsg = ""
        ' Uniqueness is checked with mcTmpNew, which is still a freshly constructed template at
        ' this point.
        If mcTmpRepo.IsUnique(mcTmpNew, Trim(txtRepName.Text), Trim(txtRepNo.Text), strUniqueMsg) = False Then Err.Raise(-2147184795, , strUniqueMsg)
        ' The stored number and name go through ClearSpecChar, so they can differ from the trimmed
        ' values validated above.
        xmlNoderoot.SetAttribute("rtName", PubFunc.ClearSpecChar(txtRepName.Text))
        xmlNoderoot.SetAttribute("rtNo", PubFunc.ClearSpecChar(txtRepNo.Text))
        xmlNoderoot.SetAttribute("classId", CStr(mintClassId))
        xmlNoderoot.SetAttribute("ClassFullName", mstrClsFullName)

        ' FromSXml creates the template from the edited XML and fills mcTmpNew, including the RtId
        ' read on the next line.
        If mcTmpRepo.FromSXml(xmlNoderoot.OuterXml, strTmplocalPath, mcTmpNew) = False Then Err.Raise(mcTmpRepo.ErrNumber, , mcTmpRepo.ErrDescription)

        mstrNewRtId = mcTmpNew.RtId

        ' The designer list becomes the source template's list, plus the new template's first
        ' designer when no entry with that DesignerName is present yet.
        deAcl = mcTmp.DesignAcl
        de = mcTmpNew.DesignAcl.Item(0)
        If deAcl.ContainsKey(de.DesignerName) = False Then deAcl.Add(de)
        mcTmpNew.DesignAcl = deAcl

        If mcTmpRepo.SetDesigners(mcTmpNew) = False Then Err.Raise(mcTmpRepo.ErrNumber, , mcTmpRepo.ErrDescription)
        ' The source sheets are loaded and serialised here, then written below as the new
        ' template's file in the new template's file format.
        If mcTmpRepo.GetSheets(mcTmp) = False Then Err.Raise(mcTmpRepo.ErrNumber, , mcTmpRepo.ErrDescription)

        Dim strXml As String
        Dim strfilePath As String
        strXml = mcTmp.Sheets.ToXml(False)
        strfilePath = ""
        strRtId = ""
        ' GetTmpFile supplies strfilePath for the source template, and SaveFile then writes the
        ' sheet XML under mstrNewRtId.
        If mcTmpRepo.GetTmpFile(mcTmp.RtId, strfilePath, strRtId, mcTmpNew.FileFormat, True) = False Then Err.Raise(mcTmpRepo.ErrNumber, , mcTmpRepo.ErrDescription)
        If mcTmpRepo.SaveFile(mstrNewRtId, strfilePath, strXml, mcTmpNew.FileFormat) = False Then Err.Raise(mcTmpRepo.ErrNumber, , mcTmpRepo.ErrDescription)

        ' SaveTables must run before the ACL copy below, because it builds mstrNewOldDtNmDf and
        ' rewrites the field ids inside mcTmp.Acl to those of the new tables. SaveTables,
        ' SaveRules and SaveWorkFlow each report their own errors; a table that fails stops the
        ' save, while after SaveRules and SaveWorkFlow the steps still run.
        If chkTable.Checked = True Then If SaveTables(strTmplocalPath) = False Then GoTo CtlExit
        ' Each source ACL entry is added to a new list with its AuthId set to 0, and that list is
        ' stored with SetAcl.
        For nRow = 0 To mcTmp.Acl.Count - 1
            aci = mcTmp.Acl.Item(nRow)
            aci.AuthId = 0
            ' Only when tables were renamed: the advanced-read expression is rewritten for the new
            ' names, and ExpSpec is cleared.
            If mstrNewOldDtNmDf <> "" And aci.AdvRead.ExpDesc <> "" Then
                aci.AdvRead.ExpDesc = mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", aci.AdvRead.ExpDesc)
                aci.AdvRead.ExpSpec = ""
            End If
            acl.Add(aci)
        Next
        mcTmpNew.Acl = acl
        If mcTmpRepo.SetAcl(mcTmpNew) = False Then Err.Raise(mcTmpRepo.ErrNumber, , mcTmpRepo.ErrDescription)

        ' The lock expression, its flag and its locked tables are stored again only when some
        ' table was renamed and the source has a lock expression.
        If mstrNewOldDtNmDf <> "" Then
            strLockExp = xmlNoderoot.GetAttribute("LockExpText")
            If strLockExp <> "" Then
                strLockExp = mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", strLockExp)
                mcTmpNew.LockExpText = strLockExp
                mcTmpNew.IfLockByExp = xmlNoderoot.GetAttribute("IfLockByExp")
                mcTmpNew.LockDts = xmlNoderoot.GetAttribute("LockDts")
                If mcTmpRepo.UpdateProp(mcTmpNew, False, False, True, False) = False Then Err.Raise(mcTmpRepo.ErrNumber, , mcTmpRepo.ErrDescription)
            End If
        End If
        If chkRule.Checked = True Then Call SaveRules()
        If mblHaveWorkFlow = True And chkWorkFlow.Checked = True Then SaveWorkFlow()

        ' Setting mblResult keeps the save state True for cmdOK_Click after this call.
        mblResult = True
        SaveAsTemplate = True

CtlExit:
        xmlDoc = Nothing
        xmlNoderoot = Nothing
        deAcl = Nothing
        aci = Nothing
        acl = Nothing
        Exit Function
CtlError:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume CtlExit
    End Function

    ''' <summary>
    ''' Copies the source workflow onto the new template. It serialises mcWorkFlow, applies the
    ''' process name and description from page 3, rewrites table references with UpdateWorkFlowXml,
    ''' and stores the result under mstrNewRtId. Errors are shown with a localized prefix and do not
    ''' reach SaveAsTemplate.
    ''' </summary>
    Private Function SaveWorkFlow() As Boolean
        Dim xmlNoderoot As XmlElement
        Dim wfDoc As XmlDocument
        Dim rtWorkFlow As String = ""
        wfDoc = New XmlDocument
        wfDoc.XmlResolver = Nothing

        On Error GoTo CtlError

        If mcWorkFlow.ToXml(rtWorkFlow) = False Then Err.Raise(mcWorkFlow.ErrNumber, , mcWorkFlow.ErrDescription)

        ' An empty serialisation gives a bare workFlow element, so the name and description are
        ' still stored.
        If rtWorkFlow <> "" Then
            wfDoc.LoadXml(rtWorkFlow)
            xmlNoderoot = wfDoc.DocumentElement
        Else
            xmlNoderoot = wfDoc.CreateElement("workFlow")
        End If
        With xmlNoderoot
            .SetAttribute("pName", txtProcName.Text)
            .SetAttribute("pDesc", txtProcDesc.Text)
        End With

        ' Table references must be rewritten before FromSXml stores the XML, so the copy points to
        ' the new tables.
        UpdateWorkFlowXml(xmlNoderoot)
        If mcWorkFlowRepo.FromSXml(xmlNoderoot.OuterXml, mstrNewRtId, True) = False Then
            Err.Raise(mcWorkFlowRepo.ErrNumber, , mcWorkFlowRepo.ErrDescription)
        End If

CtlExit:
        wfDoc = Nothing
        xmlNoderoot = Nothing
        Exit Function
CtlError:
        Call ErrorControl.EchoError(Err.Number, DpiScaler.LocalizeText("R27235") & Err.Description & vbCrLf, "", True, 0)
        Resume CtlExit
    End Function

    ''' <summary>
    ''' Rewrites table references in workflow XML in place. A plain table name is looked up in
    ''' gridTab column 1 and replaced by the cleaned column 2 name, but only when the two differ.
    ''' Expressions go through ChangeExpWithNewDtDfNames with mstrNewOldDtNmDf. For each task it
    ''' updates the auth scopes, field settings, data transfers, joint conditions and notices.
    ''' </summary>
    Private Sub UpdateWorkFlowXml(ByRef xmlNoderoot As XmlElement)
        Dim TaskSubStr() As String
        Dim minfo() As String
        Dim authinfo() As String
        Dim Task As XmlElement
        Dim nodes As XmlElement
        Dim node As XmlElement
        Dim Auth As XmlElement
        Dim Flds As XmlElement
        Dim AuthScopes As XmlElement
        Dim AuthScope As XmlElement
        Dim JointConds As XmlElement
        Dim JointCond As XmlElement
        Dim notices As XmlElement
        Dim notice As XmlElement

        Dim nRow As Integer
        Dim nFindRow As Integer
        Dim strRtfName As String
        Dim strNewDtName As String
        Dim strNewValue As String
        Dim strOldValue As String
        Dim xParent As XmlElement
        Dim DataTrans As XmlElement
        Dim MoveData As XmlElement

        xParent = xmlNoderoot.SelectSingleNode("Tasks")

        Dim links As XmlElement
        links = xmlNoderoot.SelectSingleNode("Links")

        ' Link conditions are rewritten only on links flagged hasExp, and only when some table was
        ' renamed.
        If Not (links Is Nothing) Then
            If links.HasChildNodes = True Then
                For Each node In links.ChildNodes
                    With node
                        If CBool(.GetAttribute("hasExp")) Then
                            strNewValue = .GetAttribute("expDesc")
                            If mstrNewOldDtNmDf <> "" Then
                                strNewValue = mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", strNewValue)
                                .SetAttribute("expDesc", strNewValue)
                            End If
                        End If
                    End With
                Next
            End If

        End If

        If Not (xParent Is Nothing) Then
            If xParent.HasChildNodes = True Then
                For Each Task In xParent.ChildNodes
                    Auth = Task.SelectSingleNode("Auth")
                    AuthScopes = Auth.SelectSingleNode("AuthScopes")

                    For Each AuthScope In AuthScopes.ChildNodes
                        ' For scopes of type 2, rtfNames is a comma list of table.field entries.
                        ' With Sales_Dt renamed to Orders_Dt, "Sales_Dt.Amt,Sales_Dt.Qty" becomes
                        ' "Orders_Dt.Amt,Orders_Dt.Qty", and the list is rebuilt in strNewDtName.
                        If AuthScope.GetAttribute("ScopeType") = 2 Then
                            strRtfName = ""
                            strNewDtName = ""
                            strRtfName = AuthScope.GetAttribute("rtfNames")
                            If strRtfName <> "" Then

                                authinfo = Split(strRtfName, ",")

                                For nRow = 0 To UBound(authinfo)
                                    minfo = Split(authinfo(nRow), ".")

                                    ' FindRow searches column 1, the source names; a negative
                                    ' result means the table is not in the grid.
                                    nFindRow = gridTab.FindRow(1, minfo(0), 0)
                                    If nFindRow >= 0 Then
                                        strOldValue = gridTab.Text(nFindRow, 1)
                                        strNewValue = PubFunc.ClearSpecChar(gridTab.Text(nFindRow, 2))
                                        If strOldValue <> strNewValue Then
                                            authinfo(nRow) = strNewValue & "." & minfo(1)
                                        End If

                                        PubFunc.AppItemToList(authinfo(nRow), strNewDtName, ",", False)
                                    End If
                                Next

                                AuthScope.SetAttribute("rtfNames", strNewDtName)
                            End If
                        End If
                    Next

                    ' Field settings name their table in DTName and may carry a RecAuthDisp
                    ' expression; both are remapped.
                    Flds = Task.SelectSingleNode("Flds")

                    For Each nodes In Flds.ChildNodes
                        strRtfName = nodes.GetAttribute("DTName")
                        nRow = gridTab.FindRow(1, strRtfName, 0)
                        If nRow >= 0 Then
                            strOldValue = gridTab.Text(nRow, 1)
                            strNewValue = PubFunc.ClearSpecChar(gridTab.Text(nRow, 2))
                            If strOldValue <> strNewValue Then
                                nodes.SetAttribute("DTName", strNewValue)
                            End If
                        End If
                        strNewValue = nodes.GetAttribute("RecAuthDisp")
                        If strNewValue <> "" And mstrNewOldDtNmDf <> "" Then
                            strNewValue = mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", strNewValue)
                            nodes.SetAttribute("RecAuthDisp", strNewValue)
                        End If
                    Next

                    DataTrans = Task.SelectSingleNode("DataTrans")

                    ' rtfIdFromName has the form table.field; only the part before the first dot
                    ' is replaced, and the field part is kept.
                    For Each MoveData In DataTrans.ChildNodes
                        strNewDtName = MoveData.GetAttribute("rtfIdFromName")

                        TaskSubStr = Split(strNewDtName, ".")
                        strRtfName = TaskSubStr(0)
                        nRow = gridTab.FindRow(1, strRtfName, 0)
                        If nRow >= 0 Then
                            strOldValue = gridTab.Text(nRow, 1)
                            strNewValue = PubFunc.ClearSpecChar(gridTab.Text(nRow, 2))
                            If strOldValue <> strNewValue Then
                                strNewDtName = strNewValue & "." & TaskSubStr(1)
                                MoveData.SetAttribute("rtfIdFromName", strNewDtName)
                            End If
                        End If
                    Next

                    JointConds = Task.SelectSingleNode("JointConds")

                    For Each JointCond In JointConds.ChildNodes
                        strRtfName = JointCond.GetAttribute("DTName")
                        nRow = gridTab.FindRow(1, strRtfName, 0)
                        If nRow >= 0 Then
                            strOldValue = gridTab.Text(nRow, 1)
                            strNewValue = PubFunc.ClearSpecChar(gridTab.Text(nRow, 2))
                            If strOldValue <> strNewValue Then
                                JointCond.SetAttribute("DTName", strNewValue)
                            End If
                        End If
                    Next

                    notices = Task.SelectSingleNode("Notices")

                    ' The notice text is found through the notice's DTName row. Every occurrence
                    ' of that old table name in the text, ignoring case, is replaced with the new
                    ' name.
                    For Each notice In notices.ChildNodes
                        strRtfName = notice.GetAttribute("noticeSpec")
                        strNewDtName = notice.GetAttribute("DTName")

                        nRow = gridTab.FindRow(1, strNewDtName, 0)
                        If nRow >= 0 Then
                            strOldValue = gridTab.Text(nRow, 1)
                            strNewValue = PubFunc.ClearSpecChar(gridTab.Text(nRow, 2))
                            If strOldValue <> strNewValue Then
                                notice.SetAttribute("noticeSpec", Replace(strRtfName, strOldValue, strNewValue, 1, -1, CompareMethod.Text))
                            End If
                        End If

                    Next
                Next
            End If
        End If

        xParent = Nothing
        Task = Nothing
        links = Nothing
        node = Nothing
        Auth = Nothing
        AuthScopes = Nothing
        AuthScope = Nothing
        Flds = Nothing
        nodes = Nothing
        DataTrans = Nothing
        MoveData = Nothing
        JointConds = Nothing
        JointCond = Nothing
        notices = Nothing
        notice = Nothing
    End Sub

    ''' <summary>
    ''' Rewrites the serialised rules in place for the new template. Each rule gets its FilterCond
    ''' remapped first. What else changes depends on RuleType, in three groups: Clear and DeleteDt;
    ''' the types that fill forms, documents, messages or users; and every other type. Shared steps
    ''' then point RtNameDest at the new template, remap DtNameDest, and remap the DTs list and
    ''' JoinCond of query and message rules.
    ''' </summary>
    Private Sub UpdateRulesXml(ByRef xmlNoderoot As XmlElement)
        Dim newDtName As String
        Dim strRtfName As String
        Dim strNewValue As String
        Dim sAcl As XmlElement
        Dim xParent As XmlElement
        Dim nRow As Integer
        Dim node As XmlElement

        ' Nothing is done when there are no rules, or no table rows to map names against.
        If xmlNoderoot.HasChildNodes = False Then Exit Sub

        Dim iRowCount As Integer
        iRowCount = gridTab.RowCount
        If iRowCount = 0 Then Exit Sub

        Dim m_XMLDoc As XmlDocument
        m_XMLDoc = New XmlDocument
        m_XMLDoc.XmlResolver = Nothing

        Dim rtnew As XmlElement
        Dim re As XmlElement

        Dim taskSub() As String
        taskSub = Nothing
        Dim strOldValue As String

        Dim ruleType As Enum_RuleType
        For Each node In xmlNoderoot.ChildNodes
            ruleType = CInt(node.GetAttribute("RuleType"))
            strNewValue = node.GetAttribute("FilterCond")
            If strNewValue <> "" And mstrNewOldDtNmDf <> "" Then
                strNewValue = mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", strNewValue)
                node.SetAttribute("FilterCond", strNewValue)
            End If
            ' Clear and DeleteDt rules get nothing in this branch; the RtNameDest and DtNameDest
            ' steps further down handle them.
            If ruleType = Enum_RuleType.RT_Clear Or ruleType = Enum_RuleType.RT_DeleteDt Then
            ElseIf ruleType = Enum_RuleType.RT_NewSMS OrElse ruleType = Enum_RuleType.RT_NewEMail OrElse ruleType = Enum_RuleType.RT_ModiData OrElse
               ruleType = Enum_RuleType.RT_AppendDt OrElse ruleType = Enum_RuleType.RT_NewRtf OrElse ruleType = Enum_RuleType.RT_NewWord OrElse
               ruleType = Enum_RuleType.RT_SetUser Then

                xParent = node.SelectSingleNode("Manners")

                For Each sAcl In xParent.ChildNodes
                    strNewValue = sAcl.GetAttribute("expr")
                    If strNewValue <> "" And mstrNewOldDtNmDf <> "" Then
                        strNewValue = mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", strNewValue)
                        sAcl.SetAttribute("expr", strNewValue)
                    End If
                Next

                ' Detail-append rules also carry a Matcher expression that names tables.
                If ruleType = Enum_RuleType.RT_AppendDt Then
                    strNewValue = node.GetAttribute("Matcher")
                    If strNewValue <> "" And mstrNewOldDtNmDf <> "" Then
                        strNewValue = mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", strNewValue)
                        node.SetAttribute("Matcher", strNewValue)
                    End If

                End If

                ' NewRtf rules name their target table in DTName, which is remapped through the
                ' grid like a plain name.
                If ruleType = Enum_RuleType.RT_NewRtf Then

                    strNewValue = node.GetAttribute("DTName")
                    If strNewValue <> "" Then
                        nRow = gridTab.FindRow(1, strNewValue, 0)

                        newDtName = gridTab.Text(nRow, 1)
                        strRtfName = PubFunc.ClearSpecChar(gridTab.Text(nRow, 2))
                        If newDtName <> strRtfName Then
                            node.SetAttribute("DTName", strRtfName)
                        End If
                    End If
                End If

                strNewValue = node.GetAttribute("ExecCond")
                If strNewValue <> "" And mstrNewOldDtNmDf <> "" Then
                    strNewValue = mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", strNewValue)
                    node.SetAttribute("ExecCond", strNewValue)
                End If
            Else
                strNewValue = node.GetAttribute("ExecCondition")
                If strNewValue <> "" And mstrNewOldDtNmDf <> "" Then
                    strNewValue = mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", strNewValue)
                    node.SetAttribute("ExecCondition", strNewValue)
                End If
                xParent = node.SelectSingleNode("Manners")
                If Not xParent Is Nothing Then

                    ' GetSqlData keeps its destination table on the rule node, while the other
                    ' types in this branch keep it on the Manners element.
                    If ruleType = Enum_RuleType.RT_GetSqlData Then
                        strNewValue = node.GetAttribute("DtNameDest")
                    Else
                        strNewValue = xParent.GetAttribute("DtNameDest")
                    End If

                    nRow = gridTab.FindRow(1, strNewValue, 0)
                    newDtName = gridTab.Text(nRow, 1)
                    strRtfName = PubFunc.ClearSpecChar(gridTab.Text(nRow, 2))
                    If newDtName <> strRtfName Then
                        If ruleType = Enum_RuleType.RT_GetSqlData Then
                            node.SetAttribute("DtNameDest", strRtfName)
                        Else
                            xParent.SetAttribute("DtNameDest", strRtfName)
                        End If

                    End If

                    For Each sAcl In xParent.ChildNodes
                        strNewValue = sAcl.GetAttribute("expr")
                        If strNewValue <> "" And mstrNewOldDtNmDf <> "" Then
                            strNewValue = mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", strNewValue)
                            sAcl.SetAttribute("expr", strNewValue)
                        End If
                    Next
                End If

                xParent = node.SelectSingleNode("MannersReq")
                If Not xParent Is Nothing Then
                    For Each sAcl In xParent.ChildNodes
                        strNewValue = sAcl.GetAttribute("expr")
                        If strNewValue <> "" And mstrNewOldDtNmDf <> "" Then
                            strNewValue = mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", strNewValue)
                            sAcl.SetAttribute("expr", strNewValue)
                        End If
                    Next
                End If

                xParent = node.SelectSingleNode("Params")
                If Not xParent Is Nothing Then
                    For Each sAcl In xParent.ChildNodes
                        strNewValue = sAcl.GetAttribute("InputExpr")
                        If strNewValue <> "" And mstrNewOldDtNmDf <> "" Then
                            strNewValue = mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", strNewValue)
                            sAcl.SetAttribute("InputExpr", strNewValue)
                        End If
                    Next

                    ' A GetSqlData rule without Manners still has its destination on the node, so
                    ' it is remapped here.
                    If ruleType = Enum_RuleType.RT_GetSqlData Then
                        If node.SelectSingleNode("Manners") Is Nothing Then
                            strNewValue = node.GetAttribute("DtNameDest")
                            nRow = gridTab.FindRow(1, strNewValue, 0)
                            newDtName = gridTab.Text(nRow, 1)
                            strRtfName = PubFunc.ClearSpecChar(gridTab.Text(nRow, 2))
                            If newDtName <> strRtfName Then
                                node.SetAttribute("DtNameDest", strRtfName)
                            End If
                        End If
                    End If
                End If
            End If
            ' Only references to the source template itself are redirected to the new template;
            ' rules that point at other templates keep their target.
            If ruleType = Enum_RuleType.RT_Clear Or ruleType = Enum_RuleType.RT_DeleteDt Or
                    ruleType = Enum_RuleType.RT_AppendDt Or ruleType = Enum_RuleType.RT_NewRtf Then
                strNewValue = node.GetAttribute("RtNameDest")
                If strNewValue = mcTmp.RtName Then
                    strNewValue = mcTmpNew.RtName
                    node.SetAttribute("RtNameDest", strNewValue)
                End If
            End If

            ' The destination table of these types is remapped only when the grid has a row for
            ' it; unknown names stay.
            If ruleType = Enum_RuleType.RT_DeleteDt Or ruleType = Enum_RuleType.RT_AppendDt Or
                 ruleType = Enum_RuleType.RT_ModiData Or ruleType = Enum_RuleType.RT_NewSMS Or ruleType = Enum_RuleType.RT_NewEMail Then

                strNewValue = node.GetAttribute("DtNameDest")
                If strNewValue <> "" Then
                    nRow = gridTab.FindRow(1, strNewValue, 0)
                    If nRow >= 0 Then

                        strOldValue = gridTab.Text(nRow, 1)
                        strNewValue = PubFunc.ClearSpecChar(gridTab.Text(nRow, 2))
                        If strOldValue <> strNewValue Then
                            node.SetAttribute("DtNameDest", strNewValue)
                        End If
                    End If
                End If
            End If

            ' DTs is a comma list of table names, and names not found in the grid pass through
            ' unchanged. For example, "Sales_Dt,Other" with Sales_Dt renamed to Orders_Dt and
            ' Other not in the grid becomes "Orders_Dt,Other".
            If ruleType = Enum_RuleType.RT_NewSMS Or ruleType = Enum_RuleType.RT_NewEMail Or ruleType = Enum_RuleType.RT_GetData _
                    Or ruleType = Enum_RuleType.RT_GetSqlData Or ruleType = Enum_RuleType.RT_ExecSql Then
                strNewValue = node.GetAttribute("DTs")
                If strNewValue <> "" Then
                    taskSub = Split(strNewValue, ",")

                    strNewValue = ""

                    For i As Integer = 0 To UBound(taskSub)
                        nRow = gridTab.FindRow(1, taskSub(i), 0)
                        If nRow >= 0 Then
                            strRtfName = PubFunc.ClearSpecChar(gridTab.Text(nRow, 2))
                            PubFunc.AppItemToList(strRtfName, strNewValue, ",", False)
                        Else
                            PubFunc.AppItemToList(taskSub(i), strNewValue, ",", False)
                        End If
                    Next
                    node.SetAttribute("DTs", strNewValue)
                End If

                ' JoinCond holds an XML fragment. The left and right expressions of each child are
                ' rewritten, and the fragment is stored back as a string.
                strNewValue = node.GetAttribute("JoinCond")
                If strNewValue <> "" Then
                    m_XMLDoc.LoadXml(strNewValue)
                    rtnew = m_XMLDoc.DocumentElement

                    For Each re In rtnew.ChildNodes
                        re.SetAttribute("left", mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", re.GetAttribute("left")))
                        re.SetAttribute("right", mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", re.GetAttribute("right")))
                    Next
                    node.SetAttribute("JoinCond", rtnew.OuterXml)
                End If
            End If
        Next

        node = Nothing
        xParent = Nothing
        sAcl = Nothing
        m_XMLDoc = Nothing
        rtnew = Nothing
        re = Nothing
    End Sub

    ''' <summary>
    ''' Copies to the new template the rules still checked on page 2. Unchecked rows are removed by
    ''' the ruleId in column 4, and the rest are serialised, rewritten by UpdateRulesXml and stored
    ''' under mstrNewRtId. When every rule is unchecked, nothing is written.
    ''' </summary>
    Private Sub SaveRules()

        Dim iRow As Integer
        Dim iRowCount As Integer
        Dim newRules As XmlElement
        Dim m_XMLDoc As XmlDocument = New XmlDocument
        Dim toXML As String
        toXML = ""
        m_XMLDoc.XmlResolver = Nothing
        eblnRules = eblTmpRules

        On Error GoTo CtlError

        iRowCount = grdRules.RowCount

        For iRow = 0 To iRowCount - 1

            ' Row order and ruleId come from setRuleSubTitle, so the ruleId in column 4 identifies
            ' the rule regardless of the row.
            If grdRules.Checked(iRow) = False Then
                eblnRules.Remove(grdRules.Text(iRow, 4))
            End If
        Next
        ' An empty remainder skips serialisation entirely.
        If eblnRules.Count > 0 Then
            If mcRuleDs.ToXml(eblnRules, toXML) = False Then Err.Raise(mcRuleDs.ErrNumber, , mcRuleDs.ErrDescription)

            m_XMLDoc.LoadXml(toXML)
            newRules = m_XMLDoc.DocumentElement
            If newRules Is Nothing Then newRules = m_XMLDoc.CreateElement("Rules")

            UpdateRulesXml(newRules)

            If mcRuleDs.FromXml(newRules, mstrNewRtId, False) = False Then Err.Raise(mcRuleDs.ErrNumber, , mcRuleDs.ErrDescription)
        End If

CtlExit:
        newRules = Nothing
        m_XMLDoc = Nothing
        Exit Sub

CtlError:
        ErrorControl.EchoError(Err.Number, DpiScaler.LocalizeText(27227) & Err.Description, Me.Text, True, 0)
        Resume CtlExit
    End Sub

    ''' <summary>
    ''' Creates each source table on the new template under its new name and collects the rename map
    ''' in mstrNewOldDtNmDf. The first pass creates every table and remaps field ids in the source
    ''' ACL entries. The second pass runs only once all renames are known: it rewrites field links,
    ''' standard filters and bound id parts inside each table's XML, then applies the field
    ''' properties. Returns True only when every table got through.
    ''' </summary>
    Private Function SaveTables(strPath1 As String) As Boolean

        Dim strStr As String
        Dim TaskSubStr() As String
        Dim minfo() As String
        Dim authinfo() As String
        Dim dtNameMaps() As String
        Dim TaskItem As String

        Dim nodes As XmlElement
        Dim AuthScope As XmlElement

        Dim nRow As Integer
        Dim strRtfName As String
        Dim newDtName As String
        Dim strOldValue As String
        Dim MoveData As XmlElement
        Dim xmlDoc As XmlDocument = New XmlDocument
        Dim rtDs As XmlElement
        Dim rtDn As XmlElement
        Dim rtFm As XmlElement
        Dim rtFl As XmlElement
        Dim rtField As ESRtField
        Dim cTable As ESRtTable
        Dim lTable As XmlElement

        Dim tb As ESRtTable
        Dim cAcl As AclEntry

        xmlDoc.XmlResolver = Nothing

        On Error GoTo CtlError

        lTable = xmlDoc.CreateElement("Tables")
        mstrNewOldDtNmDf = ""
        Dim iRowCount As Integer

        iRowCount = gridTab.RowCount

        ' Rows are numbered from 1 here, and each grid access subtracts 1.
        For iRow As Integer = 1 To iRowCount
            Dim strOldTable As String
            Dim strNewTable As String
            Dim blnCreate As Boolean

            strOldTable = gridTab.Text(iRow - 1, 1)
            strNewTable = PubFunc.ClearSpecChar(gridTab.Text(iRow - 1, 2))
            ' The created flag from column 3 is passed on to FromXml for this table.
            blnCreate = CBool(gridTab.FormattedValue(iRow - 1, 3))
            cTable = mtltbSource.Item(strOldTable)
            TaskItem = ""
            If cTable.ToXml(TaskItem) = False Then Err.Raise(cTable.ErrNumber, , cTable.ErrDescription)

            ' A table that serialises to nothing is skipped completely: it is not created, not
            ' mapped and not added to mtltbNew.
            If TaskItem = "" Then Continue For
            xmlDoc.LoadXml(TaskItem)
            rtDs = xmlDoc.DocumentElement
            rtDs.SetAttribute("Name", strNewTable)
            rtDs.SetAttribute("OldName", strOldTable)

            ' Only renamed tables enter the map; Sales_Dt renamed to Orders_Dt appends
            ' "Sales_Dt:Orders_Dt".
            If strOldTable <> strNewTable Then
                rtDs.SetAttribute("RealName", strNewTable)
                PubFunc.AppItemToList(strOldTable & ":" & strNewTable, mstrNewOldDtNmDf, ",", False)
            End If

            tb = New ESRtTable
            tb.RtId = mstrNewRtId
            If mprRtTable.FromXml(rtDs, tb, blnCreate) = False Then Err.Raise(mprRtTable.ErrNumber, , mprRtTable.ErrDescription)
            lTable.AppendChild(rtDs)
            mtltbNew.Add(tb)
            ' ACL field references use source field ids. Each id is looked up as "F" plus the id
            ' in the source table, matched by field name in the new table, and replaced by the new
            ' field's id.
            For j As Integer = 0 To mcTmp.Acl.Count - 1
                cAcl = mcTmp.Acl.Item(j)

                If cAcl.AdvRead.ByFlds <> "" Then
                    strStr = ""

                    minfo = Split(cAcl.AdvRead.ByFlds, ",")

                    ' ByFlds entries have the form id:kind. For example, "12:1" becomes "40:1"
                    ' when source field F12 is named Amount and Amount has id 40 in the new table.
                    ' Entries of kind 4, and fields that cannot be matched, are kept as they are.
                    For nRow = 0 To UBound(minfo)
                        authinfo = Split(minfo(nRow), ":")
                        If CInt(authinfo(1)) <> 4 Then

                            rtField = cTable.Fields.Item("F" & authinfo(0))

                            If rtField Is Nothing Then
                                strRtfName = minfo(nRow)
                            Else
                                newDtName = rtField.Name

                                rtField = tb.Fields.Item(newDtName)
                                If rtField Is Nothing Then
                                    strRtfName = minfo(nRow)
                                Else
                                    strRtfName = rtField.Id & ":" & authinfo(1)
                                End If
                            End If
                        Else
                            strRtfName = minfo(nRow)
                        End If
                        PubFunc.AppItemToList(strRtfName, strStr, ",", False)
                    Next
                    cAcl.AdvRead.ByFlds = strStr
                End If
                ' FillFlds and HiddenFlds are plain id lists mapped the same way; empty entries
                ' are kept in the rebuilt list.
                If cAcl.AdvUpd.FillFlds <> "" Then
                    strStr = ""

                    minfo = Split(cAcl.AdvUpd.FillFlds, ",")

                    For nRow = 0 To UBound(minfo)
                        strRtfName = minfo(nRow)
                        If strRtfName <> "" Then

                            rtField = cTable.Fields.Item("F" & strRtfName)

                            If Not rtField Is Nothing Then
                                newDtName = rtField.Name
                                rtField = tb.Fields.Item(newDtName)
                                If Not rtField Is Nothing Then strRtfName = rtField.Id
                            End If
                        End If
                        PubFunc.AppItemToList(strRtfName, strStr, ",", False)
                    Next
                    cAcl.AdvUpd.FillFlds = strStr
                End If
                If cAcl.AdvUpd.HiddenFlds <> "" Then
                    strStr = ""

                    minfo = Split(cAcl.AdvUpd.HiddenFlds, ",")

                    For nRow = 0 To UBound(minfo)

                        strRtfName = minfo(nRow)
                        If strRtfName <> "" Then

                            rtField = cTable.Fields.Item("F" & strRtfName)

                            If Not rtField Is Nothing Then
                                newDtName = rtField.Name
                                rtField = tb.Fields.Item(newDtName)
                                If Not rtField Is Nothing Then strRtfName = rtField.Id
                            End If
                        End If
                        PubFunc.AppItemToList(strRtfName, strStr, ",", False)
                    Next
                    cAcl.AdvUpd.HiddenFlds = strStr
                End If
            Next
        Next

        ' Second pass over the XML of every table created above, now that mstrNewOldDtNmDf holds
        ' every rename.
        If lTable.HasChildNodes = True Then
            For Each rtDs In lTable.ChildNodes
                rtFm = rtDs.SelectSingleNode("Fields")

                For Each rtDn In rtFm.ChildNodes
                    UpdateFieldLinks(rtDn)
                    nodes = rtDn.SelectSingleNode("FldStds")
                    If Not nodes Is Nothing Then

                        For Each rtFl In nodes.ChildNodes
                            strOldValue = rtFl.GetAttribute("StdFilter")
                            If strOldValue <> "" Then
                                If mstrNewOldDtNmDf <> "" Then
                                    strOldValue = mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", strOldValue)
                                    rtFl.SetAttribute("StdFilter", strOldValue)
                                End If
                            End If
                            strOldValue = rtFl.GetAttribute("OpCond")
                            If strOldValue <> "" Then
                                If mstrNewOldDtNmDf <> "" Then
                                    strOldValue = mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", strOldValue)
                                    rtFl.SetAttribute("OpCond", strOldValue)
                                End If
                            End If
                        Next
                    End If
                    AuthScope = rtDn.SelectSingleNode("idParts")
                    ' A field without idParts skips only the bound-name step; its links and
                    ' standard filters were already handled above.
                    If AuthScope Is Nothing Then Continue For

                    For Each MoveData In AuthScope.ChildNodes
                        strRtfName = MoveData.GetAttribute("bindRtfName")
                        If strRtfName <> "" Then
                            If mstrNewOldDtNmDf <> "" Then
                                ' bindRtfName has the form table.field. The first map pair whose
                                ' old name equals the table part is used, and Replace swaps every
                                ' case-insensitive occurrence of that name in the value.
                                TaskSubStr = Split(strRtfName, ".")
                                dtNameMaps = Split(mstrNewOldDtNmDf, ",")
                                For nRow = 0 To UBound(dtNameMaps)
                                    minfo = Split(dtNameMaps(nRow), ":")
                                    If TaskSubStr(0) = minfo(0) Then
                                        strRtfName = Replace(strRtfName, TaskSubStr(0), minfo(1), 1, -1, CompareMethod.Text)
                                        MoveData.SetAttribute("bindRtfName", strRtfName)
                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                    Next
                Next

                ' The new table is found by the Name attribute set in the first pass; its field
                ' properties are then applied with the rename map.
                tb = mtltbNew.Item(rtDs.GetAttribute("Name"))
                If mprRtTable.FldPropFromSXml(rtDs.OuterXml, strPath1, tb, mstrNewOldDtNmDf) = False Then
                    Err.Raise(mprRtTable.ErrNumber, , mprRtTable.ErrDescription)
                End If
            Next
        End If
        SaveTables = True
CtlExit:
        tb = Nothing
        cTable = Nothing
        xmlDoc = Nothing
        lTable = Nothing
        rtDs = Nothing
        rtFm = Nothing
        rtDn = Nothing
        nodes = Nothing
        rtFl = Nothing
        AuthScope = Nothing
        MoveData = Nothing
        Exit Function

CtlError:
        ErrorControl.EchoError(Err.Number, DpiScaler.LocalizeText(27237) & Err.Description, Me.Text, True, 0)
        Resume CtlExit
    End Function

    ''' <summary>
    ''' Rewrites the LinkPara and OpCond expressions of a field's FldLinks entries so they name the
    ''' renamed tables.
    ''' </summary>
    Private Sub UpdateFieldLinks(ByRef xmlNoderoot As XmlElement)
        Dim xParent As XmlElement
        Dim nodes As XmlElement
        Dim JoinCond As String
        Dim linkName As String

        xParent = xmlNoderoot.SelectSingleNode("FldLinks")
        If xParent Is Nothing Then Exit Sub

        Dim strRtfName As String
        strRtfName = ""

        JoinCond = ""
        linkName = ""

        For Each nodes In xParent.ChildNodes

            strRtfName = PubFunc.getNodeAttr(nodes, "LinkRtName", "")
            ' Entries without a LinkRtName are left unchanged.
            If strRtfName = "" Then
            Else
                JoinCond = PubFunc.getNodeAttr(nodes, "LinkPara", "")
                If JoinCond <> "" Then
                    JoinCond = mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", JoinCond)
                    nodes.SetAttribute("LinkPara", JoinCond)
                End If

                linkName = PubFunc.getNodeAttr(nodes, "OpCond", "")
                If Not String.IsNullOrEmpty(linkName) Then
                    linkName = mCESExpresstion.ChangeExpWithNewDtDfNames(mstrNewOldDtNmDf, "", linkName)
                    nodes.SetAttribute("OpCond", linkName)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' This is the entry point: it sets input_rtId and loads mcTmp, both of which Load reads, so
    ''' the dialog must be opened through it rather than ShowDialog. rtIdNew receives the new RtId,
    ''' which stays Nothing unless a save got that far. OK is returned only after a save went through.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByRef rtId As String, ByRef rtIdNew As String) As DialogResult
        On Error GoTo CtlError
        input_rtId = rtId
        mcTmpRepo.Connect(SessionContext.ConnState, "", "")
        mcTmp = mcTmpRepo.GetOne(input_rtId, CESEnum_KeyName.esById, False, False)
        ' Nothing means the lookup failed. The handler reports it, and the function returns its
        ' default value, DialogResult.None, without showing the dialog.
        If mcTmp Is Nothing Then Err.Raise(mcTmpRepo.ErrNumber, , mcTmpRepo.ErrDescription)
        If mcTmp.CheckOuted Then
            ErrorControl.RaiseError(27240, "", mcTmp.RtName, mcTmp.CheckOutBy)
        End If

        Me.ShowDialog()

        rtIdNew = mstrNewRtId

        ' Any close other than OK, including the confirm-and-close path of cmdOK_Click, is
        ' reported as Cancel.
        If Me.DialogResult = DialogResult.OK Then
            ShowAndReturn = DialogResult.OK
        Else
            ShowAndReturn = DialogResult.Cancel
        End If
        Exit Function
CtlError:
        ErrorControl.EchoError(Err.Number, Err.Description, "", True, 0)
    End Function

    ''' <summary>
    ''' Opens the class picker. On OK the box shows mstrClsFullName, and the values then held in
    ''' mintClassId and mstrClsFullName are the ones SaveAsTemplate stores.
    ''' </summary>
    Private Sub btnSelectTmp_Click(sender As Object, e As EventArgs) Handles SelectTmpClassButton.Click
        Dim frm As New frmDgn_selectTmpClass
        If frm.ShowAndReturn(mintClassId, mstrClsFullName, "", True, False, "") = Windows.Forms.DialogResult.OK Then TmpClassTextBox.Text = mstrClsFullName
    End Sub

    ''' <summary>
    ''' A click on the mapping check in column 5 applies map immediately. The edited value is read,
    ''' so map gets the state that was just clicked.
    ''' </summary>
    Private Sub gridTab_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridTab.CellContentClick
        Dim realCol As Integer = gridTab.RealColumnIndex(e.ColumnIndex)
        If realCol = 5 Then
            Dim mf As Boolean = gridTab.EditedFormattedValue(e.RowIndex, realCol)
            map(mf, e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Editing a new name keeps the mapping check in step: it is ticked exactly when the new name
    ''' equals the source name.
    ''' </summary>
    Private Sub gridTab_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles gridTab.CellValueChanged
        Dim realCol As Integer = gridTab.RealColumnIndex(e.ColumnIndex)
        If realCol = 2 Then
            gridTab.Text(e.RowIndex, 5) = (gridTab.Text(e.RowIndex, 1) = gridTab.Text(e.RowIndex, 2))
        End If
    End Sub

    ''' <summary>
    ''' The header check of column 5 changes many rows at once. ChangedRows lists their row indexes
    ''' separated by commas, for example "0,2", and map is called for each with the header's new
    ''' state.
    ''' </summary>
    Private Sub gridTab_CheckBoxHeaderClicked(sender As Object, e As DataGridViewCheckBoxHeaderEventArgs) Handles gridTab.CheckBoxHeaderClicked
        Dim newValue As Boolean = e.CheckState
        If e.ColumnIndex = 5 Then
            'map
            If e.ChangedRows <> "" Then

                Dim changedList() As String = e.ChangedRows.Split(",")
                Dim index As Integer
                For Each indexStr As String In changedList
                    index = indexStr
                    map(newValue, index)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets column 2 for one row. Ticked keeps the source name. Unticked derives a name from the
    ''' new template name the same way setClsInfo does, with the 0-based index plus 1 as the row
    ''' number in the fallback, so row index 2 gives Orders_3.
    ''' </summary>
    Private Sub map(ByVal nw As Boolean, ByVal index As Integer)
        Dim oldName As String = gridTab.Text(index, 1)
        Dim newName As String
        If nw = True Then
            newName = oldName
        Else
            newName = Replace(oldName, mcTmp.RtName, txtRepName.Text, 1, -1, CompareMethod.Text)
            If oldName = newName Then newName = txtRepName.Text & "_" & CStr(index + 1)
        End If
        gridTab.Text(index, 2) = newName
    End Sub

End Class
End Namespace
