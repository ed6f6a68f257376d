' A wizard dialog that copies an existing office-document template into a new template under a new
' number, name, class and set of data-table names. ShowAndReturn loads the original template into
' objTmpOri and opens the form. The Load handler fills the table grid and the rule grid from that
' original. The user steps through three panels: number and name, table renames, then inter-table
' rules. Finish runs SaveTmp, which rebuilds the original's XML with the new values and writes the
' new template, its file, tables, field bindings, naming rules, permissions and, when chkRule is
' checked, the selected rules. Every table rename goes into the old-to-new map in mstrNewDtNames,
' and expressions are rewritten from that map.
Option Compare Text
Imports System.Xml

Namespace ExcelUI
''' <summary>
''' 27200 文档另存模板
''' 将一个现有的办公文档另存为模板
''' </summary>
Public Class frmDgn_TmpWordSaveAs
#Region "定义常量"
    Const mcintPage_rtBaseInfo As Int32 = 2

    ''' <summary>
    ''' Page index of the table-rename grid. cmdNext validates the names when leaving this page, and
    ''' cmdOK validates them when the wizard finishes here.
    ''' </summary>
    Const mcintPage_rtTabInfo As Int32 = 1

    ''' <summary>
    ''' Page index of the rule list, the last of the three panels. On this page SetPageVisible
    ''' disables Next and turns the OK button into Finish.
    ''' </summary>
    Const mcintPage_rtRuleInfo As Int32 = 2

    Const mcintPage_rtName As Int32 = 3

#End Region

#Region "定义变量"
    ''' <summary> 是否可以完成并退出向导 </summary>
    Private bolExit As Boolean

    ''' <summary> 新建模板的 id </summary>
    Private strTmpId As String

    ''' <summary> 要设计的模板文档 id </summary>
    Private strOldTmpId As String

    ''' <summary> 要设计的模板的数据表 </summary>
    Private clsRtTbs As New ESRtTables
    ''' <summary> 模板中新增的数据表 </summary>
    Private clsRtTbsAdd As New ESRtTables
    ''' <summary> 数据表仓库 </summary>
    Private clsRtTbRepo As New ESRtTableRepo

    ''' <summary> 旧的办公文档模板 </summary>
    Private objTmpOri As New ESTmpWord

    ''' <summary> 新建办公文档模板 </summary>
    Private objTmp As ESTmpWord

    ''' <summary> 模板仓库 </summary>
    Private objTmpRepo As New ESTmpWordRepo

    ''' <summary> 选中的表间公式 </summary>
    Private clsSelectRules As New cRules

    ''' <summary> 表间公式仓库 </summary>
    Private clsRuleRepo As New cRuleBaseRepo

    ''' <summary> 表间公式包括的内容 </summary>
    Private clsReNewRules As New cRules

    ''' <summary>
    ''' Expression rewriter. ChangeExpWithNewDtDfNames replaces old table names with new ones in any
    ''' text, using the map in mstrNewDtNames.
    ''' </summary>
    Private clsESExp As New ClESRule.CESExpresstion
    ''' <summary>
    ''' Comma-separated "old:new" pairs for renamed tables only, built by SetRtTableProp. For
    ''' example, "Sales:Budget_Sales,Cost:Budget_Cost". It is empty when no table was renamed.
    ''' </summary>
    Private mstrNewDtNames As String
    ''' <summary> 新建模板的分类 </summary>
    Private mintClassId As Int32
    ''' <summary> 新建模板的分类全名 </summary>
    Private mstrClassFullName As String
    ''' <summary> 当前页号 </summary>
    Private mintPageNo As Int32

#End Region

#Region ""
    ''' <summary>
    ''' Steps back one page and never goes below page 0. Nothing is validated or reset when moving
    ''' back.
    ''' </summary>
    Private Sub cmdBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBack.Click
        Try
            If mintPageNo > 0 Then
                mintPageNo = mintPageNo - 1
                SetPageVisible()
            End If
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the current page before moving forward. A failed check leaves mintPageNo
    ''' unchanged. There is no case for page 2 because SetPageVisible disables Next there.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click
        Try
            Select Case mintPageNo
                Case 0
                    ' A positive result blocks the move. Codes 4 and 5 also put focus on the
                    ' number box or the name box. Any other positive code just stops.
                    Dim intErr As Int32 = ReportDialogHelpers.ValidateTemplateUnique(txtRepNo.Text, txtRepName.Text, False, "") '检查报表编号的合法性
                    If intErr > 0 Then
                        Select Case intErr
                            Case 4
                                txtRepNo.Focus()
                            Case 5
                                txtRepName.Focus()
                        End Select
                        Exit Sub
                    End If
                    ' Regenerates every proposed new table name from the new template name.
                    ' Returning to page 0 and pressing Next again overwrites any names the user
                    ' typed in column 2.
                    SetRtName()
                Case mcintPage_rtTabInfo
                    ' SetRtTableName returns False after it has already shown its own message, so
                    ' the only thing to do here is stay on the page.
                    If Not SetRtTableName() Then Exit Sub
            End Select
            mintPageNo = mintPageNo + 1
            SetPageVisible()
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' The same button means Cancel or Finish, depending on bolExit as set by SetPageVisible. On
    ''' Cancel it asks for confirmation and closes. On Finish it saves.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Try
            Dim strTitle As String = DpiScaler.LocalizeText("R27222")
            Dim strErrMsg As String
            ' Not on the last page: the button reads Cancel. Answering Yes closes the form without
            ' saving.
            If Not bolExit Then
                strErrMsg = DpiScaler.LocalizeText("R27223")
                If MsgBox(strErrMsg, CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo + 0, MsgBoxStyle), strTitle) = MsgBoxResult.Yes Then
                    ' Closing without a save makes ShowAndReturn return Cancel.
                    bolExit = False
                    Me.Close()
                Else
                    Exit Sub
                End If
            Else
                ' When page 1 is the last page (rules unchecked), Next was never pressed from it,
                ' so the table names are validated here instead. On page 2 they were already
                ' validated on the way in.
                If mintPageNo = 1 Then
                    If Not SetRtTableName() Then Exit Sub
                End If
                '保存模板，将所有设置的信息保存到模板中
                Me.Cursor = Cursors.WaitCursor
                ' DialogResult is set only on success, and setting it closes the modal form. A
                ' failed save leaves the wizard open for correction.
                If SaveTmp() Then
                    Me.DialogResult = DialogResult.OK
                End If
            End If
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Resets the wizard to page 0 and seeds the class from the original template. It then fills
    ''' both grids. SetTableInfo and SetRuleInfo read the field strOldTmpId, which ShowAndReturn
    ''' sets before ShowDialog.
    ''' </summary>
    Private Sub frmDgn_TmpWordSaveAs_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            bolExit = False
            mintPageNo = 0
            ' If ShowAndReturn could not load the original, objTmpOri is Nothing and this line
            ' throws. The handler below then disables navigation so the wizard cannot proceed.
            TmpClassTextBox.Text = objTmpOri.ClassFullName
            mintClassId = objTmpOri.ClassId
            mstrClassFullName = objTmpOri.ClassFullName
            SetPageVisible()
            SetTableInfo()
            SetRuleInfo()
        Catch ex As Exception
            ' Only Cancel stays usable after a failed load.
            cmdBack.Enabled = False
            cmdNext.Enabled = False
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Shows exactly one of the three panels and derives the button states from mintPageNo and
    ''' chkRule.
    ''' </summary>
    Private Sub SetPageVisible()
        picPage0.Visible = False
        picPage1.Visible = False
        picPage2.Visible = False
        Select Case mintPageNo
            Case 0
                picPage0.Visible = True
            Case mcintPage_rtTabInfo
                picPage1.Visible = True
            Case mcintPage_rtRuleInfo
                picPage2.Visible = True
        End Select

        ' The title carries the 1-based page number: page 0 shows 1, and page 2 shows 3.
        Me.Text = ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R27225"), mintPageNo + 1)
        ' The last page is page 2, or page 1 when no rules are to be copied. chkRule is unchecked
        ' and disabled by SetRuleInfo when the original has no rules.
        If mintPageNo = 2 OrElse (mintPageNo = 1 AndAlso Not chkRule.Checked) Then
            bolExit = True
            cmdOK.Text = DpiScaler.LocalizeText("R27226")
        Else
            bolExit = False
            cmdOK.Text = DpiScaler.LocalizeText("R27208") '取消
        End If

        cmdBack.Enabled = mintPageNo > 0
        ' Next and Finish are mutually exclusive: on the last page only OK completes the wizard.
        cmdNext.Enabled = Not bolExit
        Me.Refresh()
    End Sub

    ''' <summary> 设置文档名称，根据文档编号设置文档名称 </summary>
    Private Sub SetRtName()
        ' Grid columns are addressed 1-based in Text: 1 is the original table name and 2 is the
        ' proposed new name.
        Dim intRow As Int32, intRowCnt As Int32, strTableName As String
        Dim strTableNewName As String
        intRowCnt = gridTab.RowCount
        For intRow = 1 To intRowCnt
            strTableName = gridTab.Text(intRow - 1, 1)
            ' Case-insensitive substring replace of the original template name. For example, with
            ' template "Sales", table "Sales_Detail" and new name "Budget", the result is
            ' "Budget_Detail".
            strTableNewName = Replace(strTableName, objTmpOri.RtName, txtRepName.Text, , , CompareMethod.Text)
            If strTableName = strTableNewName Then
                ' The table name did not contain the template name, so the row number is used. For
                ' example, row 3 with new name "Budget" gives "Budget_3", which keeps proposals
                ' distinct.
                strTableNewName = txtRepName.Text & "_" & CStr(intRow)
            End If
            gridTab.Text(intRow - 1, 2) = strTableNewName
        Next intRow
    End Sub

    ''' <summary>
    ''' Fills the table grid with the original template's tables. Column 2 is left blank for
    ''' SetRtName to fill when leaving page 0.
    ''' </summary>
    Private Sub SetTableInfo()
        Dim intRow As Int32, intRowCnt As Int32, clsRtTb As ESRtTable
        Try
            GridTab_Init()

            clsRtTbRepo.Connect(SessionContext.ConnState, "", "")
            ' A Nothing result means the repository failed. Its error is shown and the grid stays
            ' empty, so later steps see no tables.
            clsRtTbs = clsRtTbRepo.GetAll(strOldTmpId, True, False, True, False)
            If clsRtTbs Is Nothing Then
                ErrorControl.EchoError(clsRtTbRepo.ErrNumber, clsRtTbRepo.ErrDescription, "", True, 0)
                Exit Sub
            End If

            intRowCnt = clsRtTbs.Count
            gridTab.RowCount = intRowCnt
            For intRow = 0 To intRowCnt - 1
                clsRtTb = clsRtTbs(intRow)
                ' The third value is the "create" check box, seeded from whether the original
                ' table was created (1) or not (0).
                gridTab.SetRow(intRow, clsRtTb.Name, "", IIf(clsRtTb.Created, 1, 0))
            Next

        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Defines three columns: read-only original name, editable new name, and a create check box.
    ''' These are read back as Text(row,1), Text(row,2) and FormattedValue(row,3).
    ''' </summary>
    Private Sub GridTab_Init()
        With gridTab
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R27228"), 160, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.ecNone, ControlLibrary.MyGrid.CESEnum_GridColDataType.ecString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '数据表名称
            .AddCol(DpiScaler.LocalizeText("R27229"), 160, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.ecEditable, ControlLibrary.MyGrid.CESEnum_GridColDataType.ecString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) ' 新数据表名称
            .AddCol(DpiScaler.LocalizeText("R27230"), 80, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.ecCheck, ControlLibrary.MyGrid.CESEnum_GridColDataType.ecString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) ' 是否新建
        End With
    End Sub

    ''' <summary> 设置表名称 </summary>
    Private Function SetRtTableName() As Boolean
        ' Returns True only when every new table name differs from its original, is unique among
        ' the rows, passes the name rules and is not already in the database. Exit Function
        ' without a Return yields False.
        Dim intRow As Int32
        Dim intRowCnt As Int32
        Dim strTable_OldName As String
        Dim strTable_NewName As String
        Dim strTableNames As String = ""
        Dim strWrong As String = ""

        Try
            intRowCnt = gridTab.RowCount
            For intRow = 1 To intRowCnt
                strTable_OldName = gridTab.Text(intRow - 1, 1)
                ' The cleaned name is written back, so later duplicate checks and SetRtTableProp
                ' compare exactly what will be saved.
                strTable_NewName = NameValidator.StripSpecialChars(gridTab.Text(intRow - 1, 2), "")
                gridTab.Text(intRow - 1, 2) = strTable_NewName
                ' Unchanged names are collected rather than reported at once, so one message lists
                ' every such row. For example, rows 1 and 3 produce "1,3".
                If strTable_OldName = strTable_NewName Then
                    If strTableNames = "" Then
                        strTableNames = intRow
                    Else
                        strTableNames = strTableNames & "," & intRow
                    End If
                Else
                    ' Compares only against earlier rows, whose names were already cleaned in this
                    ' loop. A duplicate is reported with both row numbers.
                    For i As Int32 = 1 To intRow - 1
                        If strTable_NewName = gridTab.Text(i - 1, 2) Then
                            ErrorControl.EchoError(-1, ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R27211"), intRow, strTable_NewName, i), Me.Text, True, 0) '第 # 行的表名称与第 * 行重复
                            Exit Function
                        End If
                    Next
                    ' strWrong receives the reason for the rejection and is appended to the
                    ' message. The offending row is selected first.
                    If Not NameValidator.ValidateTableName(strTable_NewName, strWrong) Then
                        gridTab.SelectedRow(intRow - 1)
                        ErrorControl.EchoError(-1, ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R27218"), intRow, strTable_NewName) & strWrong, Me.Text, True, 0)
                        Exit Function
                    End If
                    ' Rejects a name that already exists as a table in the database, again
                    ' selecting the row.
                    If TemplateService.TableNameExists(strTable_NewName) Then
                        gridTab.SelectedRow(intRow - 1)
                        ErrorControl.EchoError(-1, ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R27219"), intRow, strTable_NewName), Me.Text, True, 0)
                        Exit Function
                    End If
                End If
            Next
            ' The unchanged-name check runs only after the loop, so other errors on earlier rows
            ' are reported before this combined message.
            If strTableNames <> "" Then
                ErrorControl.EchoError(-1, ErrorControl.GetErrMsg(DpiScaler.LocalizeText("27243", "第 @ 行的数据表名称不能与原名称一致，需要重新命名"), strTableNames), Me.Text, True, 0)
                Exit Function
            End If
            Return True
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
            Return False
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Builds the rule grid and loads the rules attached to the original template. Exceptions are
    ''' not caught here and reach the Load handler's Catch.
    ''' </summary>
    Private Sub SetRuleInfo()
        Dim intRow As Int32, intRowCnt As Int32, clsReNewRule As CESType_FilterRule

        With grdRules
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R27232"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.ecNone, ControlLibrary.MyGrid.CESEnum_GridColDataType.ecString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '表间公式名称
            .AddCol(DpiScaler.LocalizeText("R27233"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.ecNone, ControlLibrary.MyGrid.CESEnum_GridColDataType.ecString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R27234"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.ecNone, ControlLibrary.MyGrid.CESEnum_GridColDataType.ecString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            ' Zero-width column holding the rule id. SaveRule reads it as Text(row, 4) to remove
            ' unchecked rules.
            .AddCol("ruleId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.ecNone, ControlLibrary.MyGrid.CESEnum_GridColDataType.ecString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        End With

        clsRuleRepo.Connect(SessionContext.ConnState, "", "")
        clsReNewRule = New CESType_FilterRule
        With clsReNewRule
            ' Filter: rules whose rtIds match the original template, with SuperRuleType 0.
            .SuperRuleType = 0
            .rtIds = strOldTmpId
        End With
        clsSelectRules = clsRuleRepo.GetAll(clsReNewRule)
        If clsSelectRules Is Nothing Then
            ErrorControl.EchoError(clsRuleRepo.ErrNumber, "", clsRuleRepo.ErrDescription, True, 0)
            Exit Sub
        End If
        ' With no rules, the check box is locked off. This makes page 1 the last page in
        ' SetPageVisible.
        If clsSelectRules.Count = 0 Then
            chkRule.Checked = False
            chkRule.Enabled = False
        Else
            chkRule.Checked = True
            intRowCnt = clsSelectRules.Count
            With grdRules
                .RowCount = intRowCnt
                For intRow = 0 To intRowCnt - 1
                    ' The type label comes from a resource key offset by the rule type. For
                    ' example, RuleType 2 reads key "R36317". Every rule starts checked, so all
                    ' are copied unless the user unticks them.
                    .SetRow(intRow, clsSelectRules(intRow).RuleName, _
                            DpiScaler.LocalizeText("R" & CStr(36315 + (clsSelectRules(intRow).RuleType))), _
                            ReportDialogHelpers.ConvertCodesToNames(clsSelectRules(intRow).Op), clsSelectRules(intRow).RuleId)
                    .Checked(intRow) = True
                Next
            End With
        End If
    End Sub

    ''' <summary> 保存新模板 </summary>
    Private Function SaveTmp() As Boolean
        ' Builds the new template from the original's XML in a fixed order: properties and
        ' parameters, designers, document file, tables (SetRtTableProp), field bindings, naming
        ' rules, ACL, and optionally rules. Any failing step reports its error and returns False.
        Dim int As Int32
        Dim bolOk As Boolean
        Dim objTmpRoot As XmlElement = Nothing
        Dim clsTmpProp As XmlElement
        Dim clsAcl As New AclList
        Dim clsTmpAci As AclEntry
        Dim clsDsnAcl As cBODesignAcl
        Dim clsDsnAci As cBODesignAci
        Dim objDOM_Temp As New XmlDocument
        Dim strTmpFile As String
        Dim strTmpXml As String
        Dim strNewTmpId As String
        ' This local shadows the field of the same name. Here it holds the trimmed template name,
        ' not an id.
        Dim strOldTmpId As String
        Dim strTableXml As String
        Dim clsESRootNode As XmlElement
        Dim strTempDir As String
        Dim strMsg As String
        Dim bolUnique As Boolean
        Dim bolUniqueID As Boolean
        Dim clsRtTbsStd As ESDBTablesWord
        Dim clsFtTbWords As CESType_FilterTable
        Dim objRtTabRepo As ESDBTableWordRepo
        Dim clsTmpRtRoots As XmlElement
        Dim strCreateNamingRule As String
        Dim strReCreateNamingRule As String

        Try
            objTmp = New ESTmpWord
            objTmpRepo.Connect(SessionContext.ConnState, "", "")

            strTempDir = DBHelper.GetKKWkDir(SessionContext.ConnState, "")
            ' The original's properties are serialized using the working directory. The root
            ' element becomes the property node that is edited below.
            strTmpXml = objTmpOri.ToXml(strTempDir)

            objDOM_Temp.LoadXml(strTmpXml)
            objTmpRoot = objDOM_Temp.DocumentElement
            If objTmpRoot Is Nothing Then
                objTmpRoot = objDOM_Temp.CreateElement("TmpProp")
            End If
            strNewTmpId = Trim(txtRepNo.Text)
            strOldTmpId = Trim(txtRepName.Text)
            If strNewTmpId = "" Then
                ErrorControl.EchoError(-1, DpiScaler.LocalizeText("36707"), "", True, 0)
                Exit Function
            End If
            ' Number and name are each limited to 50 characters after trimming. Empty or longer
            ' values stop the save with a message.
            If Len(strNewTmpId) > 50 Then
                ErrorControl.EchoError(-1, ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R36712", "模板编号长度不能大于 @ 个字符"), 50), "", True, 0)
                Exit Function
            End If
            If strOldTmpId = "" Then
                ErrorControl.EchoError(-1, DpiScaler.LocalizeText("36708"), "", True, 0)
                Exit Function
            End If
            If Len(strOldTmpId) > 50 Then
                ErrorControl.EchoError(-1, ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R36713", "模板名称长度不能大于 @ 个字符。"), 50), "", True, 0)
                Exit Function
            End If

            strMsg = ""
            objTmpRepo.isUnique(Trim(txtRepName.Text), Trim(txtRepNo.Text), bolUniqueID, bolUnique, "")
            ' isUnique reports two flags by reference. The message defaults to "number taken" and
            ' is replaced by "name taken" when the name clashes, so a double clash shows only the
            ' name message.
            If Not bolUnique OrElse Not bolUniqueID Then
                strMsg = ErrorControl.GetErrMsg(DpiScaler.LocalizeText("36710", "模板编号 @ 已被使用，请重新输入。"), txtRepNo.Text)
                If bolUnique = False Then
                    strMsg = ErrorControl.GetErrMsg(DpiScaler.LocalizeText("36711", "模板名称 @ 已被使用，请重新输入。"), txtRepName.Text)
                End If
                ErrorControl.EchoError(-1, strMsg, "", True, 0)
                Exit Function
            End If

            ' Special characters are cleared from the stored number and name. The class comes from
            ' the Load defaults or from the class selector.
            objTmpRoot.SetAttribute("rtName", PubFunc.ClearSpecChar(txtRepName.Text))
            objTmpRoot.SetAttribute("rtNo", PubFunc.ClearSpecChar(txtRepNo.Text))
            objTmpRoot.SetAttribute("classId", mintClassId)
            objTmpRoot.SetAttribute("ClassFullName", mstrClassFullName)

            ' A detached <Tmp> element gathers every section that the repository FromXml calls
            ' read. Each section is loaded into the same objDOM_Temp so that AppendChild accepts
            ' it, because XmlNode.AppendChild rejects nodes owned by a different document.
            clsESRootNode = objDOM_Temp.CreateElement("Tmp")
            clsESRootNode.AppendChild(objTmpRoot)

            ' LoadXml replaces the document's content, but the detached <Tmp> node and what is
            ' already appended to it stay intact.
            strTmpXml = objTmpOri.Params.ToXml()
            objDOM_Temp.LoadXml(strTmpXml)
            objTmpRoot = objDOM_Temp.DocumentElement

            clsESRootNode.AppendChild(objTmpRoot)

            ' FromXml builds the new template object from the property node. FromXml_ParamStd then
            ' builds its parameters from the parameters node.
            If Not objTmpRepo.FromXml(clsESRootNode, objTmp, "") Then
                ErrorControl.EchoError(objTmpRepo.ErrNumber, objTmpRepo.ErrDescription, "", True, 0)
                Exit Function
            End If

            If Not objTmpRepo.FromXml_ParamStd(clsESRootNode, objTmp) Then
                ErrorControl.EchoError(objTmpRepo.ErrNumber, objTmpRepo.ErrDescription, "", True, 0)
                Exit Function
            End If

            ' The new template's id, read after FromXml. SaveFile, SetRtTableProp and SaveRule all
            ' store under this id.
            strTmpId = objTmp.RtId
            '权限处理
            clsDsnAcl = objTmpOri.DesignAcl
            ' Merges designers: the original's designer list plus the new template's first
            ' designer entry, unless a designer with that name is already listed. Item(0) requires
            ' FromXml to have produced at least one entry.
            clsDsnAci = objTmp.DesignAcl.Item(0)
            If Not clsDsnAcl.ContainsKey(clsDsnAci.DesignerName) Then
                clsDsnAcl.Add(clsDsnAci)
            End If
            objTmp.DesignAcl = clsDsnAcl

            bolOk = objTmpRepo.SetDesigners(objTmp)
            If Not bolOk Then
                ErrorControl.EchoError(objTmpRepo.ErrNumber, objTmpRepo.ErrDescription, "", True, 0)
                Exit Function
            End If

            strTmpFile = ""
            ' Fetches the original template's document file into a local path, using the new
            ' template's extension and format. SaveFile then stores it under the new id.
            bolOk = objTmpRepo.GetTmpFile(objTmpOri.RtId, strTmpFile, _
                                          objTmp.FileExt(False), objTmp.FileFormat, True)
            If Not bolOk Then
                ErrorControl.EchoError(objTmpRepo.ErrNumber, objTmpRepo.ErrDescription, "", True, 0)
                Exit Function
            End If
            bolOk = objTmpRepo.SaveFile(strTmpId, strTmpFile, objTmp.FileFormat)
            If Not bolOk Then
                ErrorControl.EchoError(objTmpRepo.ErrNumber, objTmpRepo.ErrDescription, "", True, 0)
                Exit Function
            End If

            ' SetRtTableProp creates the new tables and fills mstrNewDtNames, the old-to-new name
            ' map. It must run before the table-word and naming-rule rewrites below and before
            ' SaveRule, which all read that map. When a table fails, the save stops there.
            If Not SetRtTableProp(strTempDir) Then Exit Function

            ' Copies field bindings. The original template's bindings are read, their table names
            ' are rewritten, and they are loaded into the new template.
            clsFtTbWords = New CESType_FilterTable
            clsFtTbWords.rtId = objTmpOri.RtId

            objRtTabRepo = New ESDBTableWordRepo
            objRtTabRepo.Connect(SessionContext.ConnState, "", "")
            clsRtTbsStd = objRtTabRepo.GetAll(clsFtTbWords, True, False, True)
            If Not clsRtTbsStd Is Nothing Then
                strTableXml = clsRtTbsStd.ToXml_Std()
                objDOM_Temp.LoadXml(strTableXml)
                clsTmpRtRoots = objDOM_Temp.DocumentElement
                clsESRootNode.AppendChild(clsTmpRtRoots)
                ' Each binding's table is mapped by building "Table.Field", rewriting it and
                ' keeping the part before the first dot. For example, "Sales.Amount" with map
                ' "Sales:Budget_Sales" gives the table "Budget_Sales".
                For Each clsRtTbRoot As XmlElement In clsTmpRtRoots.ChildNodes
                    Dim strTbFld As String = clsRtTbRoot.GetAttribute("TableName") & "." & clsRtTbRoot.GetAttribute("FldName")
                    strTbFld = clsESExp.ChangeExpWithNewDtDfNames(mstrNewDtNames, "", strTbFld)
                    clsRtTbRoot.SetAttribute("TableName", strTbFld.Split("."c)(0))
                Next
            End If

            ' The filter is switched to the new id, so FromXml_Std fills the new template's
            ' collection from the bindings node appended under <Tmp>. That node is absent when the
            ' original had none.
            clsFtTbWords.rtId = objTmp.RtId
            clsRtTbsStd = objRtTabRepo.GetAll(clsFtTbWords, True, False, False)
            If Not objRtTabRepo.FromXml_Std(clsESRootNode, clsRtTbsStd) Then
                ErrorControl.EchoError(objRtTabRepo.ErrNumber, objRtTabRepo.ErrDescription, "", True, 0)
                Exit Function
            End If
            ' The naming-rule expressions are rewritten only when some table was renamed. Empty
            ' attributes are left as they are.
            If mstrNewDtNames <> "" Then
                clsTmpProp = clsESRootNode.SelectSingleNode("TmpProp")
                strCreateNamingRule = clsTmpProp.GetAttribute("CreateNamingRule")
                strReCreateNamingRule = clsTmpProp.GetAttribute("ReCreateNamingRule")
                If strCreateNamingRule <> "" Then
                    strCreateNamingRule = clsESExp.ChangeExpWithNewDtDfNames(mstrNewDtNames, "", strCreateNamingRule)
                    clsTmpProp.SetAttribute("CreateNamingRule", strCreateNamingRule)
                End If
                If strReCreateNamingRule <> "" Then
                    strReCreateNamingRule = clsESExp.ChangeExpWithNewDtDfNames(mstrNewDtNames, "", strReCreateNamingRule)
                    clsTmpProp.SetAttribute("ReCreateNamingRule", strReCreateNamingRule)
                End If
            End If
            ' Runs whether or not a rewrite happened, so the naming rules are always carried over
            ' to the new template.
            If Not objTmpRepo.FromXml_NamingRule(clsESRootNode, objTmp) Then
                ErrorControl.EchoError(objTmpRepo.ErrNumber, objTmpRepo.ErrDescription, "", True, 0)
                Exit Function
            End If

            '7.赋权限 SetAcl
            For int = 0 To objTmpOri.Acl.Count - 1
                ' Each ACL entry of the original is copied with AuthId reset to 0 before SetAcl
                ' stores the list for the new template.
                clsTmpAci = objTmpOri.Acl(int)
                clsTmpAci.AuthId = 0
                clsAcl.Add(clsTmpAci)
            Next
            objTmp.Acl = clsAcl

            bolOk = objTmpRepo.SetAcl(objTmp)

            If Not bolOk Then
                ErrorControl.EchoError(objTmpRepo.ErrNumber, objTmpRepo.ErrDescription, "", True, 0)
                Exit Function
            End If

            ' Rules are copied only when chkRule is checked. SaveRule shows its own errors and
            ' does not change this function's result, so a rule failure still returns True.
            If chkRule.Checked Then
                SaveRule()
            End If

            ' Returning True makes cmdOK_Click set DialogResult OK, which ShowAndReturn reports.
            bolExit = True
            Return True

        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the rule XML in place so that table references point at the renamed tables. It
    ''' returns early when there are no rule elements or no table rows.
    ''' </summary>
    Private Sub SetTmpRuleInfo(ByRef objRule As XmlElement)
        If Not objRule.HasChildNodes Then
            Exit Sub
        End If
        Dim int As Int32, intRowCnt As Int32, strDtNames() As String, intIndex As Int32, intOldIndex As Int32
        Dim enumRuleType As Enum_RuleType
        intRowCnt = gridTab.RowCount
        If intRowCnt = 0 Then Exit Sub
        Dim objDOM As XmlDocument, temp_node As XmlElement, temp_nodes As XmlElement, temp_datas As XmlElement, temp_data As XmlElement, temp_cond As XmlElement
        objDOM = New XmlDocument
        strDtNames = Nothing
        Dim strOldDtName As String, strNewDtName As String, strOldText As String
        For Each temp_data In objRule.ChildNodes
            ' FilterCond is rewritten through the map for every rule type, when both the condition
            ' and the map are non-empty.
            enumRuleType = CType(temp_data.GetAttribute("RuleType"), Enum_RuleType)
            strOldText = temp_data.GetAttribute("FilterCond")
            If Not (strOldText = "" Or mstrNewDtNames = "") Then
                strOldText = clsESExp.ChangeExpWithNewDtDfNames(mstrNewDtNames, "", strOldText)
                temp_data.SetAttribute("FilterCond", strOldText)
            End If
            ' Only formula rules carry a destination table, assignment expressions, a table list
            ' and join conditions to remap.
            If enumRuleType = Enum_RuleType.CheckType_Formula Then
                temp_nodes = temp_data.SelectSingleNode("Manners")
                strOldText = temp_nodes.GetAttribute("DtNameDest")
                ' The destination table is matched against original names in column 1, and the
                ' cleaned new name replaces it only when they differ.
                intOldIndex = gridTab.FindRow(1, strOldText, 0)
                strOldDtName = gridTab.Text(intOldIndex, 1)
                strNewDtName = PubFunc.ClearSpecChar(gridTab.Text(intOldIndex, 2))
                If strOldDtName <> strNewDtName Then
                    temp_nodes.SetAttribute("DtNameDest", strNewDtName)
                End If
                For Each temp_node In temp_nodes.ChildNodes
                    strOldText = temp_node.GetAttribute("expr")
                    If Not (strOldText = "" Or mstrNewDtNames = "") Then
                        strOldText = clsESExp.ChangeExpWithNewDtDfNames(mstrNewDtNames, "", strOldText)
                        temp_node.SetAttribute("expr", strOldText)
                    End If
                Next
                ' Maps each name in the DTs list by grid lookup. Names not found in the grid are
                ' kept as they are. For example, "Sales,Ext" with Sales renamed to "B_Sales"
                ' becomes "B_Sales,Ext".
                strOldText = temp_data.GetAttribute("DTs")
                If strOldText <> "" Then
                    strDtNames = Split(strOldText, ",")
                    strOldText = ""
                    For int = 0 To UBound(strDtNames)
                        intIndex = gridTab.FindRow(1, strDtNames(int), 0)
                        If intIndex >= 0 Then
                            strNewDtName = PubFunc.ClearSpecChar(gridTab.Text(intIndex, 2))
                            PubFunc.AppItemToList(strNewDtName, strOldText, ",", False)
                        Else
                            PubFunc.AppItemToList(strDtNames(int), strOldText, ",", False)
                        End If
                    Next
                    temp_data.SetAttribute("DTs", strOldText)
                End If
                ' JoinCond holds an XML string. It is parsed, the left and right of each condition
                ' are rewritten, and it is stored back as serialized XML.
                strOldText = temp_data.GetAttribute("JoinCond")
                If strOldText <> "" Then
                    objDOM.LoadXml(strOldText)
                    temp_datas = objDOM.DocumentElement
                    For Each temp_cond In temp_datas.ChildNodes
                        temp_cond.SetAttribute("left", clsESExp.ChangeExpWithNewDtDfNames(mstrNewDtNames, "", temp_cond.GetAttribute("left")))
                        temp_cond.SetAttribute("right", clsESExp.ChangeExpWithNewDtDfNames(mstrNewDtNames, "", temp_cond.GetAttribute("right")))
                    Next
                    temp_data.SetAttribute("JoinCond", temp_datas.OuterXml)
                End If
            End If

        Next
        temp_data = Nothing
        temp_nodes = Nothing
        temp_node = Nothing
        objDOM = Nothing
        temp_datas = Nothing
        temp_cond = Nothing

    End Sub

    ''' <summary>
    ''' Saves the checked rules under the new template id, after their table references have been
    ''' remapped.
    ''' </summary>
    Private Sub SaveRule()
        Dim intRow As Int32, intRowCnt As Int32, objDOM As XmlDocument, strMsg As String
        Dim clsRuleRoot As XmlElement
        Try
            objDOM = New XmlDocument
            strMsg = ""
            ' Starts from every rule loaded by SetRuleInfo. Unchecked rows are then removed by the
            ' rule id in hidden column 4.
            clsReNewRules = clsSelectRules
            intRowCnt = grdRules.RowCount
            For intRow = 0 To intRowCnt - 1
                If Not grdRules.Checked(intRow) Then
                    clsReNewRules.Remove(grdRules.Text(intRow, 4))
                End If
            Next
            ' When every rule was unchecked, nothing is serialized or saved.
            If clsReNewRules.Count > 0 Then
                If Not clsRuleRepo.ToXml(clsReNewRules, strMsg) Then
                    ErrorControl.EchoError(clsRuleRepo.ErrNumber, clsRuleRepo.ErrDescription, Me.Text, True, 0)
                    Exit Sub
                End If
                objDOM.LoadXml(strMsg)
                clsRuleRoot = objDOM.DocumentElement
                If clsRuleRoot Is Nothing Then
                    clsRuleRoot = objDOM.CreateElement("Rules")
                End If
                ' The rules are remapped only after serialization. This relies on mstrNewDtNames,
                ' which SetRtTableProp has already filled by the time SaveTmp calls SaveRule.
                SetTmpRuleInfo(clsRuleRoot)
                ' FromXml stores the rewritten rules against strTmpId, the new template's id.
                If Not clsRuleRepo.FromXml(clsRuleRoot, strTmpId, False) Then
                    ErrorControl.EchoError(clsRuleRepo.ErrNumber, clsRuleRepo.ErrDescription, Me.Text, True, 0)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ErrorControl.EchoError(-1, DpiScaler.LocalizeText(27227) & ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the new template's tables in two passes. The first pass builds each table from the
    ''' original's XML under its new name and records renames in mstrNewDtNames. The second pass
    ''' loads field properties for every table created. Any failure reports its error and returns
    ''' False.
    ''' </summary>
    Private Function SetRtTableProp(ByVal strWkDir As String) As Boolean
        Dim bolCreated As Boolean, intRow As Int32, intRowCnt As Int32
        Dim clsRtTb As ESRtTable, clsRtTbRoot As XmlElement, strName As String, strOldName As String, strTableXml As String
        Dim clsRtTbRepo_Std As ESRtTable, objDOM_Temp As New XmlDocument
        Dim rootTables As XmlElement

        Try
            rootTables = objDOM_Temp.CreateElement("Tables")
            mstrNewDtNames = ""
            intRowCnt = gridTab.RowCount
            For intRow = 1 To intRowCnt
                strOldName = gridTab.Text(intRow - 1, 1)
                strName = PubFunc.ClearSpecChar(gridTab.Text(intRow - 1, 2))
                ' The create check box from column 3 is passed to FromXml and decides how each
                ' table is set up.
                bolCreated = gridTab.FormattedValue(intRow - 1, 3)
                clsRtTb = clsRtTbs.Item(strOldName)
                strTableXml = ""
                If Not clsRtTb.ToXml(strTableXml) Then
                    ErrorControl.EchoError(clsRtTb.ErrNumber, clsRtTb.ErrDescription, Me.Text, True, 0)
                    Exit Function
                End If
                ' A table that serializes to an empty string is skipped: it gets no new table and
                ' no map entry.
                If strTableXml = "" Then Continue For
                objDOM_Temp.LoadXml(strTableXml)
                clsRtTbRoot = objDOM_Temp.DocumentElement
                clsRtTbRoot.SetAttribute("Name", strName)
                clsRtTbRoot.SetAttribute("OldName", strOldName)
                ' Only renamed tables get RealName and a map entry. For example, "Sales" renamed
                ' to "B_Sales" appends "Sales:B_Sales".
                If strOldName <> strName Then
                    clsRtTbRoot.SetAttribute("RealName", strName)
                    PubFunc.AppItemToList(strOldName & ":" & strName, mstrNewDtNames, ",", False)
                End If
                ' A fresh table object bound to the new template id is filled by FromXml. It is
                ' kept in clsRtTbsAdd, keyed by its new name, for the second pass.
                clsRtTbRepo_Std = New ESRtTable
                clsRtTbRepo_Std.RtId = strTmpId
                If Not clsRtTbRepo.FromXml(clsRtTbRoot, clsRtTbRepo_Std, bolCreated) Then
                    ErrorControl.EchoError(clsRtTbRepo.ErrNumber, clsRtTbRepo.ErrDescription, Me.Text, True, 0)
                    Exit Function
                End If
                rootTables.AppendChild(clsRtTbRoot)
                clsRtTbsAdd.Add(clsRtTbRepo_Std)
            Next

            ' Field properties are applied only after every table has passed the first pass. Each
            ' element is matched back to its table object through its Name attribute.
            If rootTables.HasChildNodes Then
                For Each clsRtTbRoot In rootTables.ChildNodes
                    clsRtTb = clsRtTbsAdd.Item(clsRtTbRoot.GetAttribute("Name"))
                    If Not clsRtTbRepo.FldPropFromSXml(clsRtTbRoot.OuterXml, strWkDir, clsRtTb, "") Then
                        ErrorControl.EchoError(clsRtTbRepo.ErrNumber, clsRtTbRepo.ErrDescription, Me.Text, True, 0)
                        Exit Function
                    End If
                Next
            End If
            Return True

        Catch ex As Exception
            ' The exception is reported with a prefix. The function falls through and returns
            ' False.
            ErrorControl.EchoError(-1, DpiScaler.LocalizeText(27237) & ex.Message, Me.Text, True, 0)
        End Try
    End Function

    ''' <summary>
    ''' Entry point. It loads the original template by id and shows the wizard modally. It returns
    ''' OK only after a successful save, Cancel otherwise, and None if an exception escapes.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByRef rtId As String) As DialogResult
        Try
            ' This must be set before ShowDialog, because the Load handler reads it to fill both
            ' grids.
            strOldTmpId = rtId
            objTmpRepo.Connect(SessionContext.ConnState, "", "")
            objTmpOri = objTmpRepo.GetOne(strOldTmpId, CESEnum_KeyName.esById, False, "", True, False)
            ' On a failed load the error is shown but the dialog still opens. Its Load handler
            ' then fails on the missing template and disables navigation.
            If objTmpOri Is Nothing Then
                ErrorControl.EchoError(objTmpRepo.ErrNumber, objTmpRepo.ErrDescription, Me.Text, True, 0)
            End If
            ' DialogResult OK is set only by cmdOK_Click after SaveTmp succeeds. Any other way of
            ' closing returns Cancel.
            If Me.ShowDialog() = DialogResult.OK Then
                Return DialogResult.OK
            End If
            Return DialogResult.Cancel
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
        Return DialogResult.None
    End Function

    ''' <summary>
    ''' Lets the user choose another class for the new template.
    ''' </summary>
    Private Sub btnSelectTmpClass_Click(sender As Object, e As EventArgs) Handles SelectTmpClassButton.Click
        Dim frmSelectTmpClass As New frmDgn_selectTmpClass
        ' On OK the text box is refreshed from mstrClassFullName. SaveTmp writes that value and
        ' mintClassId into the new template's ClassFullName and classId attributes.
        If frmSelectTmpClass.ShowAndReturn(mintClassId, mstrClassFullName, "", True, False, "") = DialogResult.OK Then
            TmpClassTextBox.Text = mstrClassFullName
        End If
    End Sub
End Class
End Namespace
