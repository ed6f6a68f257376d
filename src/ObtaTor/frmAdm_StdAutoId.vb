' Dialog for creating or editing a named auto-numbering rule. The rule is built from a grid of
' parts (fixed text, system variable, date style, sequence length, form variable), plus a reuse
' mode, tools for discarded numbers, and per-prefix counters. ShowAndReturn resolves the class
' name and opens the form. Load builds the grids, connects the repository and, for an existing
' name, fills every control through ShowFormInfo. Each grid edit, move or delete rebuilds the
' shared m_objStdIdEdt (SaveSegment or UpdateCurrentPart) and refreshes the sample and pattern
' text. When sync is on, row 0 is a locked server-prefix row that part indexes and loops skip.
' Option Compare Text makes every string = and <> test in this file case-insensitive.
Option Compare Text

Namespace ObtaTor
Public Class frmAdm_StdAutoId

    ''' <summary>
    ''' Name of the rule being edited; empty means a new rule. Load uses it to choose between
    ''' ShowFormInfo and defaults, and OK uses it to choose Add or Update. After a save it holds the
    ''' saved name, which ShowAndReturn passes back.
    ''' </summary>
    Public a_idName As String '自动编号名称


#Region "定义变量"

    ''' <summary>
    ''' 增加的自动编号所属类别ID
    ''' </summary>
    Dim m_classId As Integer

    ''' <summary>
    ''' 增加的自动编号所属类别的FullName
    ''' </summary>
    Dim m_classFullName As String

    ''' <summary>
    ''' 是否从类别自定义中新增加了自动编号
    ''' </summary>
    Private m_addNewId As Boolean = False

    ''' <summary>
    ''' Working copy of the rule. It starts empty for a new rule and is replaced by the repository's
    ''' copy in ShowFormInfo. Its part list is rebuilt from the grid before every sample refresh and
    ''' before saving.
    ''' </summary>
    Private m_objStdIdEdt As New ESStdAutoId '自动编号变量

    ''' <summary>
    ''' Repository used for loading, samples, discarded numbers, counters and saving. Load connects
    ''' it before any of those calls run.
    ''' </summary>
    Private m_objStdIdRepo As New ESStdAutoIdRepo '数据访问接口

    ''' <summary>
    ''' Scratch holder for the part currently being copied into the grid in ShowFormInfo.
    ''' </summary>
    Private m_objPartId As CESType_IdPart

    ''' <summary>
    ''' Drop-down created by SetCboShow over a Content cell for system-variable and date parts.
    ''' ApplyCboValue copies its text into the cell, disposes it and sets this back to Nothing.
    ''' </summary>
    Private m_objCbo As System.Windows.Forms.DataGridViewComboBoxEditingControl

    ''' <summary>
    ''' Set by SaveSegment when rebuilding the parts fails, so OK stops before validating and
    ''' saving.
    ''' </summary>
    Private m_segmentErr As Boolean = False

#Region "窗体适应分辨率"
    ''' <summary>
    ''' Design height, captured in Load before scaling. ShowErrorMessage grows the form from it or
    ''' restores it.
    ''' </summary>
    Dim m_Height As Integer  '窗体的原本的高度
    ''' <summary>
    ''' Height multiplier. It stays 1 when a DPI scaler already handles the form; otherwise it is
    ''' DpiScale rounded by CInt, so 1.25 gives 1 and 1.75 gives 2.
    ''' </summary>
    Dim m_Multiple As Integer = 1  '窗体的翻倍数
#End Region

    ''' <summary>
    ''' 编号组成表格的列
    ''' </summary>
    Private Enum GridColumn As Integer
        ''' <summary>
        ''' Logical column indexes passed to PartsGrid's Text, SetDropDown and ColumnIndex. PartType
        ''' keeps the type that the row's Content belongs to, so CellEndEdit can tell when TypeName
        ''' changed and clear stale Content.
        ''' </summary>
        No = 0
        TypeName = 1
        Content = 2
        PartId = 3
        PartType = 4
    End Enum

#End Region

    ''' <summary>
    ''' 返回来记录属性的
    ''' </summary>
    ''' <param name="name"></param>
    ''' <param name="classId"></param>
    ''' <param name="addNew"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shadows Function ShowAndReturn(Optional ByRef name As String = "", Optional ByVal classId As Integer = 0, Optional ByRef addNew As Boolean = False) As DialogResult
        ' name is ByRef: it seeds the form (empty opens a new rule) and receives the saved name
        ' only on OK. addNew is written on every return, including Cancel.
        Me.a_idName = name
        Me.m_classId = classId

        Dim dlr As DialogResult

        ' Class 0 means no class. Otherwise the class's full name is fetched through a freshly
        ' connected class repository, only for display.
        If Me.m_classId <> 0 Then
            Dim objStdCls As New ESStdClassRepo
            Dim objClassItem As New ESStdClassItem

            objStdCls.Connect(SessionContext.ConnState, "", "")

            objClassItem = objStdCls.GetOne(m_classId)

            Me.m_classFullName = objClassItem.FullName
        Else
            Me.m_classFullName = ""
        End If

        Me.StdClassTextBox.Text = Me.m_classFullName

        ' ShowDialog runs Load, and so ShowFormInfo, before returning. The OK handler is what sets
        ' a_idName to the saved name read below.
        dlr = Me.ShowDialog()

        If dlr = DialogResult.OK Then
            name = Me.a_idName
        End If

        addNew = Me.m_addNewId

        Return dlr
    End Function

    ''' <summary>
    ''' 设计部分
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmAdm_StdAutoId_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Any error in the steps below is reported once, and the rest of loading is skipped
        ' through L1 and L0.
        On Error GoTo L1
        '窗体适应分辨率
        Me.m_Height = Me.Height
        ' When a scaler handles DPI the multiplier stays 1, so the height is not scaled twice.
        If DpiScaler.ScaleMetroForms OrElse DpiScaler.ScaleFormsFallback Then
            Me.m_Multiple = 1
        Else
            Me.m_Multiple = CInt(DpiScaler.DpiScale)
        End If
        Me.Height = m_Height * Me.m_Multiple
        DpiScaler.LocalizeText(CStr(Me.Tag))

        ' Controls are set up first because ShowFormInfo relies on the combo data sources and grid
        ' columns created here.
        InitControls() '先初始化控件

        Me.m_objStdIdRepo.Connect(SessionContext.ConnState, "", "")

        ' An empty name means a new rule, which defaults to letting others change it.
        If Me.a_idName <> "" Then
            ShowFormInfo()
        Else
            Me.OtherCanChangeCheckBox.Checked = True
            Me.SaveOnlyCheckBox.Checked = False
        End If

        ' With sync on, a server-prefix row is inserted at index 0 and locked. SaveSegment,
        ' GetIdSection, UpdateCurrentPart and the button-state checks all treat row 0 as this
        ' fixed row.
        If SessionContext.Home.UseSync Then
            Me.PartsGrid.Rows.Insert(0, New Object() {1, DpiScaler.LocalizeText("R53655", "服务器字头"), "", 0})
            '设置只读属性
            Me.PartsGrid.Rows(0).Cells(0).ReadOnly = True
            Me.PartsGrid.Rows(0).Cells(1).ReadOnly = True
        End If

        ' Sets the initial enabled state of the delete, move-up and move-down buttons for the
        ' current row.
        SetCboIdPart() '设置可输入和选择的节段信息

L0:
        Exit Sub
L1:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Sub

#Region "初始化控件"

    ''' <summary>
    ''' 初始化控件和内容
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitControls()
        ' Any error is reported, and the remaining setup is skipped.
        On Error GoTo L1

        '初始化Tab选项
        Me.SectionTabs.TabPages.Clear()
        ' Tabs are cleared and re-added in a fixed order: pattern, reuse, reset.
        Me.SectionTabs.TabPages.Add(Me.PatternTab)
        Me.SectionTabs.TabPages.Add(Me.ReuseTab)
        Me.SectionTabs.TabPages.Add(Me.ResetTab)

        Dim lst As ArrayList = New ArrayList

        '初始化combo控件
        lst = InitPartTypeList()

        ' These combos hold the same lists as the grid drop-downs. ShowFormInfo uses them to turn
        ' stored values into text, and SaveSegment and UpdateCurrentPart use them to turn text
        ' back into values.
        Me.SysVarCombo.DataSource = InitIdSysVarList()
        Me.DateStyleCombo.DataSource = InitIdYmdStyleList()

        '初始化表格
        With Me.PartsGrid

            ' The last two columns have width 0, so PartId and PartType stay in each row without
            ' being seen.
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R53642", "组成类别"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.DgvEdt_Cbo, ControlLibrary.MyGrid.CESEnum_GridColDataType.DgvDataType_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R53643", "选项"), 200, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.DgvEdt_Txt, ControlLibrary.MyGrid.CESEnum_GridColDataType.DgvDataType_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R53644", "1"), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.DgvEdt_None, ControlLibrary.MyGrid.CESEnum_GridColDataType.DgvDataType_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R0", "2"), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.DgvEdt_None, ControlLibrary.MyGrid.CESEnum_GridColDataType.DgvDataType_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            ' The type drop-down lists a blank entry (value 0) and five part types (values 1 to
            ' 5). Row checks compare the cell's value with the part-type enum.
            .SetDropDown(GridColumn.TypeName, lst)
            ' The trailing blank row is where the user enters the next part;
            ' PartsGrid_SelectedIndexChanged adds another once it is filled.
            Me.LoadBlankRow()
        End With

        ' Discarded-numbers grid. ShowFormInfo fills it, and DeleteFreeIdButton_Click reads its
        ' check state and the number in column 1.
        With Me.InvalidIdGrid
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R53645", "废号"), 200, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.DgvEdt_None, ControlLibrary.MyGrid.CESEnum_GridColDataType.DgvDataType_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        End With

        ' Counter grid with one row per prefix and its current sequence number. It starts with two
        ' empty rows, which ShowFormInfo replaces with the data from GetMaxNumbers.
        With Me.CurrentIdGrid
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R53646", "轮换字头"), 200, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.DgvEdt_None, ControlLibrary.MyGrid.CESEnum_GridColDataType.DgvDataType_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R53647", "当前顺序号"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.DgvEdt_None, ControlLibrary.MyGrid.CESEnum_GridColDataType.DgvDataType_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .RowCount = 2
            .SetRow(0, "", "")
            .SetRow(1, "", "")
        End With

        Me.NoReuseRadio.Checked = True
        Me.ResetCheckBox.Checked = False

L0:
        Exit Sub
L1:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Sub


    ''' <summary>
    ''' Loads the named rule and copies it into the controls: sample and pattern, one grid row per
    ''' part plus a trailing blank row, the reuse radio, discarded numbers, the others-can-change
    ''' flag and the counters. Errors jump to L1 and are reported, and the XML objects are released
    ''' at L0.
    ''' </summary>
    Private Sub ShowFormInfo()
        On Error GoTo L1

        Me.NameTextBox.Text = Me.a_idName
        ' The object is then replaced by whatever GetOne returns. Nothing is handled below by
        ' showing the repository's error text.
        Me.m_objStdIdEdt.Name = Me.a_idName

        Me.m_objStdIdEdt = Me.m_objStdIdRepo.GetOne(Me.a_idName)

        Dim i As Integer
        Dim lngNum As Integer
        Dim item As System.Xml.XmlElement
        Dim childNodes As System.Xml.XmlElement
        Dim xmldom As System.Xml.XmlDocument

        If Me.m_objStdIdEdt Is Nothing Then
            Dim msg As String = Me.m_objStdIdRepo.ErrDescription
            ShowErrorMessage(msg)
        Else
            '填充样例和用法
            Me.ExampleTextBox.Text = FillPrefix(Me.m_objStdIdEdt.Sample)
            ' FillPrefix adds the server-prefix marker when sync is on, matching the locked row 0.
            Me.PatternTextBox.Text = FillPrefix(Me.m_objStdIdEdt.Pattern)

            '给表格填充数据
            lngNum = Me.m_objStdIdEdt.PartNum

            If lngNum > 0 Then
                '如果组成节点大于0
                Me.PartsGrid.RowCount = 0
                For i = 0 To lngNum - 1
                    m_objPartId = Me.m_objStdIdEdt.Parts(i)

                    With Me.PartsGrid
                        .RowCount += 1
                        ' TypeName gets the numeric part type and the hidden columns get PartId
                        ' and PartType; Content is filled per type below.
                        .SetRow(.RowCount - 1, CInt(Me.m_objPartId.PartType), "", Me.m_objPartId.PartId, CStr(Me.m_objPartId.PartType))

                        Select Case Me.m_objPartId.PartType
                            Case CESEnum_IdPartType.FixText
                                .Text(.Rows.Count - 1, GridColumn.Content) = Me.m_objPartId.FixText
                            Case CESEnum_IdPartType.SysVar
                                ' The combo is positioned on the stored value and its Text is
                                ' written to the cell. SaveSegment later maps that text back to a
                                ' value with GetCboValue.
                                Me.SysVarCombo.ItemData = Me.m_objPartId.SysVar
                                .Text(.Rows.Count - 1, GridColumn.Content) = Me.SysVarCombo.Text
                            Case CESEnum_IdPartType.YmdStyle
                                Me.DateStyleCombo.ItemData = Me.m_objPartId.YmdStyle
                                .Text(.Rows.Count - 1, GridColumn.Content) = Me.DateStyleCombo.Text
                            Case CESEnum_IdPartType.NumLen
                                .Text(.Rows.Count - 1, GridColumn.Content) = CStr(Me.m_objPartId.NumLen)
                                ' The reset-number box is capped at the sequence length, so a
                                ' reset start cannot have more digits than the counter.
                                Me.ResetNumberTextBox.MaxLength = Me.m_objPartId.NumLen
                        End Select

                    End With
                Next

                ' The blank row is only appended when parts were loaded. With zero parts, the
                ' default blank row from InitControls remains.
                Me.LoadBlankRow()
            End If

            '显示重用方式
            Select Case Me.m_objStdIdEdt.Reuse
                Case CESEnum_IdReuse.None
                    Me.NoReuseRadio.Checked = True
                Case CESEnum_IdReuse.AnyOne
                    Me.AnyReuseRadio.Checked = True
                Case CESEnum_IdReuse.Daily
                    Me.DailyReuseRadio.Checked = True
                Case CESEnum_IdReuse.Monthly
                    Me.MonthlyReuseRadio.Checked = True
                Case CESEnum_IdReuse.Yearly
                    Me.YearlyReuseRadio.Checked = True
            End Select

            ' Discarded numbers arrive as one comma-separated string. For example, "12,15" gives
            ' UBound 1, so two rows with unchecked boxes are created.
            Dim freeIds As String = Me.m_objStdIdRepo.GetFreeIds(Me.m_objStdIdEdt)

            If freeIds <> "" Then
                Dim arrFreeIds() As String = Split(freeIds, ",")
                Dim lngLen As Integer = UBound(arrFreeIds)

                With Me.InvalidIdGrid
                    .RowCount = lngLen + 1
                    For i = 0 To lngLen
                        .SetRow(i, False, arrFreeIds(i))
                    Next i
                End With
                Me.DeleteFreeIdButton.Enabled = True
            End If

            ' ResetCheckBox was left unchecked by InitControls, so the reset controls start
            ' disabled.
            Me.ResetButton.Enabled = Me.ResetCheckBox.Checked
            Me.ResetNumberTextBox.Enabled = Me.ResetCheckBox.Checked

            Me.OtherCanChangeCheckBox.Checked = Me.m_objStdIdEdt.OtherCanUpd

            ' The same variable is reused for the counters XML. An empty reply is raised with the
            ' repository's error and jumps to L1. The text "fail" is treated as no data and leaves
            ' the counter grid as it was.
            freeIds = Me.m_objStdIdRepo.GetMaxNumbers(Me.m_objStdIdEdt)

            If freeIds = "" Then
                Err.Raise(Me.m_objStdIdRepo.ErrNumber, , Me.m_objStdIdRepo.ErrDescription)
            End If

            xmldom = New System.Xml.XmlDocument

            ' Each child element of the root becomes a counter row, with prefix in column 1 and
            ' maxNum in column 2.
            If Not freeIds = "fail" And Not freeIds = "" Then
                xmldom.LoadXml(freeIds)
                childNodes = xmldom.DocumentElement

                '给表格填充数据
                Me.CurrentIdGrid.Rows.Clear()
                For Each item In childNodes.ChildNodes
                    With Me.CurrentIdGrid
                        .RowCount += 1
                        .Text(.RowCount - 1, 1) = item.GetAttribute("prefix")
                        .Text(.RowCount - 1, 2) = item.GetAttribute("maxNum")
                    End With
                Next
            End If
        End If

L0:
        childNodes = Nothing
        item = Nothing
        xmldom = Nothing
        Exit Sub
L1:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Sub

    '出错时显示的操作
    Private Sub ShowErrorMessage(ByVal msg As String)
        ' An empty msg restores the scaled design height, which hides the error box below it.
        ' Otherwise the form grows by the error box height plus 15, scaled by m_Multiple, and
        ' shows the message. Callers pass "" after a successful refresh to clear an earlier error.
        If msg = "" Then
            Me.Height = m_Height * Me.m_Multiple
        Else
            Me.Height = (m_Height + Me.ErrorTextBox.Height + 15) * Me.m_Multiple
            Me.ErrorTextBox.Text = DpiScaler.LocalizeText("R14") & ": " & vbCrLf & msg
        End If
    End Sub

#End Region

#Region "设置可输入和cbo框"
    ''' <summary>
    ''' Recomputes the enabled state of the row buttons for the current row. It runs on load, on
    ''' selection change, when editing starts, and after each move or delete.
    ''' </summary>
    Private Sub SetCboIdPart()

        Me.SetBtnIdStyle()

        '设置组成说明的可执行状态
        Me.SetBtnIdPart()

        Me.SetDel()
    End Sub

    ''' <summary>
    ''' 设置删除按钮的可用状态
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetBtnIdStyle()
        ' The last row is the trailing blank row and cannot be deleted. With sync on, row 0 (the
        ' server prefix) cannot be deleted either.
        If Me.PartsGrid.CurrentRowIndex = Me.PartsGrid.RowCount - 1 Then
            Me.DeleteRowButton.Enabled = False
            Exit Sub
        End If

        If Not SessionContext.Home Is Nothing Then
            If SessionContext.Home.UseSync AndAlso Me.PartsGrid.CurrentRowIndex = 0 Then
                Me.DeleteRowButton.Enabled = False
                Exit Sub
            End If
        End If

        Me.DeleteRowButton.Enabled = True

    End Sub

    ''' <summary>
    ''' 设置上移按钮的可用状态
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetBtnIdPart()

        Dim strRowNo As Integer

        strRowNo = Me.PartsGrid.CurrentRowIndex

        ' Move-up is disabled for the first row and for a blank row. Under sync it is also
        ' disabled for row 1, because row 0 is fixed.
        If Me.PartsGrid.CurrentRowIndex = 0 _
        Or Me.PartsGrid.Text(strRowNo, GridColumn.TypeName) = "" _
        Or Me.PartsGrid.Text(strRowNo, GridColumn.TypeName) = "0" Then

            Me.MoveUpButton.Enabled = False
            Exit Sub

        End If

        If strRowNo = 0 Then
            Me.MoveUpButton.Enabled = False
            Exit Sub
        End If

        If strRowNo = 1 AndAlso Not SessionContext.Home Is Nothing AndAlso SessionContext.Home.UseSync Then
            Me.MoveUpButton.Enabled = False
            Exit Sub
        End If

        Me.MoveUpButton.Enabled = True

    End Sub

    ''' <summary>
    ''' 设置下移按钮的可用状态
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetDel()
        ' Move-down is blocked for the sync row, for blank rows, for the last row, and for a row
        ' whose next row is blank.
        Dim rowNo As Integer = Me.PartsGrid.CurrentRowIndex

        If Not SessionContext.Home Is Nothing Then
            If SessionContext.Home.UseSync AndAlso Me.PartsGrid.CurrentRowIndex = 0 Then
                Me.MoveDownButton.Enabled = False
                Exit Sub
            End If
        End If

        '判断在空白列是否能够下移
        If (Me.PartsGrid.RowCount > 0 And Me.PartsGrid.Text(rowNo, GridColumn.TypeName) = "") Or Me.PartsGrid.Text(rowNo, GridColumn.TypeName) = "0" Then
            Me.MoveDownButton.Enabled = False
            Exit Sub
        ElseIf rowNo = Me.PartsGrid.Rows.Count - 1 Then
            Me.MoveDownButton.Enabled = False
            Exit Sub
        ElseIf rowNo = Me.PartsGrid.Rows.Count - 2 AndAlso (Me.PartsGrid.Text(Me.PartsGrid.Rows.Count - 1, GridColumn.TypeName) = "" _
        Or Me.PartsGrid.Text(Me.PartsGrid.Rows.Count - 1, GridColumn.TypeName) = "0") Then
            ' For example, with five rows where row 4 is the blank entry row, row 3 cannot move
            ' down. The next branch blocks row 2 when row 3 is blank.
            Me.MoveDownButton.Enabled = False
            Exit Sub
        ElseIf rowNo = Me.PartsGrid.Rows.Count - 3 AndAlso (Me.PartsGrid.Text(Me.PartsGrid.Rows.Count - 2, GridColumn.TypeName) = "" _
         Or Me.PartsGrid.Text(Me.PartsGrid.Rows.Count - 2, GridColumn.TypeName) = "0") Then
            Me.MoveDownButton.Enabled = False
            Exit Sub
        End If

        Me.MoveDownButton.Enabled = True
    End Sub


#End Region

#Region "取消"
    Private Sub CancelButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton.Click

        ' Setting DialogResult before Close makes ShowDialog return Cancel, so ShowAndReturn
        ' leaves name unchanged.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub
#End Region

#Region "删除号码"
    Private Sub DeleteFreeIdButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DeleteFreeIdButton.Click
        ' Errors from the repository jump to L0 and are reported, leaving every row in place.
        On Error GoTo L0

        '判断用户是否选择要删除的记录
        If Me.InvalidIdGrid.RowCount = 0 Then
            Exit Sub
        End If

        Dim strTemp As String
        Dim i As Integer

        '连接字符串
        strTemp = ""
        ' The numbers of checked rows are joined with commas. If no row is checked, the string
        ' stays empty and the handler returns.
        For i = 0 To Me.InvalidIdGrid.RowCount - 1
            If Me.InvalidIdGrid.Checked(i) = True Then
                PubFunc.AppItemToList(Me.InvalidIdGrid.Text(i, 1), strTemp, ",", False)
            End If
        Next i

        If String.IsNullOrEmpty(strTemp) Then

            Exit Sub

        End If

        '删除过程
        If Not Me.m_objStdIdRepo.DelFreeId(strTemp, Me.m_objStdIdEdt.Id, ","c) Then
            Err.Raise(Me.m_objStdIdRepo.ErrNumber, , Me.m_objStdIdRepo.ErrDescription)
        End If

        '刷新数据 

        For i = Me.InvalidIdGrid.RowCount - 1 To 0 Step -1

            ' Rows are removed from the bottom up, so each removal does not shift rows that are
            ' still to be checked.
            If Me.InvalidIdGrid.Checked(i) Then

                Me.InvalidIdGrid.Rows.RemoveAt(i)

            End If

        Next

        ' When no discarded numbers remain, the delete button is disabled.
        If Me.InvalidIdGrid.RowCount = 0 Then

            Me.DeleteFreeIdButton.Enabled = False

        End If

        Exit Sub
L0:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

#End Region

#Region "重新设置当天最大值"
    ''' <summary>
    ''' Sets a new starting sequence number for the counter row selected in CurrentIdGrid, then
    ''' shows the start minus one as that row's current value.
    ''' </summary>
    Private Sub ResetButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ResetButton.Click
        Dim lngLen As Integer
        Dim lngRowNo As Integer
        Dim lngNumber As Integer
        Dim strTemp As String = ""

        lngNumber = 0
        '判断是否已经设置号码
        On Error GoTo L0
        ' Only a positive number is accepted, and Fix drops any decimals, so 12.7 becomes 12.
        ' Anything else shows a prompt in the error box and stops.
        If IsNumeric(Trim(Me.ResetNumberTextBox.Text)) AndAlso CDbl(Me.ResetNumberTextBox.Text) > 0 Then
            lngNumber = CInt(Fix(Me.ResetNumberTextBox.Text))
        Else
            strTemp = DpiScaler.LocalizeText("R53650", "请输入起始顺序号")
            ShowErrorMessage(strTemp)
            Exit Sub
        End If
        '不管是否有出错都应有这一句
        ShowErrorMessage(strTemp)
        '改变默认的当前轮换字头的顺序号
        lngRowNo = Me.CurrentIdGrid.CurrentRowIndex

        '获取id字头
        Dim strPrefix As String = Me.CurrentIdGrid.Text(lngRowNo, 1)

        ' ResetStartNo receives the selected row's prefix text. A failure is raised and reported
        ' at L0, leaving the grid unchanged.
        If Not Me.m_objStdIdRepo.ResetStartNo(Me.m_objStdIdEdt, strPrefix, lngNumber) Then
            Err.Raise(Me.m_objStdIdRepo.ErrNumber, , Me.m_objStdIdRepo.ErrDescription)
        End If

        ' The displayed value keeps the old width. For example, an old value of "0041" (length 4)
        ' with a start of 100 shows "0099".
        lngLen = Len(Me.CurrentIdGrid.Text(lngRowNo, 2))
        Me.CurrentIdGrid.Text(lngRowNo, 2) = Format(CLng(Me.ResetNumberTextBox.Text) - 1, SetLength(lngLen))

        Exit Sub
L0:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' 生成指定位数的数字格式串
    ''' </summary>
    ''' <param name="length"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function SetLength(ByVal length As Integer) As String
        Dim i As Integer
        Dim strFormat As String = ""

        ' Returns a Format pattern of `length` zeros; for example, 4 gives "0000". A length of 0
        ' or less gives an empty pattern.
        If length = 0 Then
            Return strFormat
        End If

        For i = 1 To length
            strFormat = CStr(IIf(strFormat = "", "0", strFormat & "0"))
        Next i

        Return strFormat
    End Function
#End Region

#Region "设置重新定义的内容"
    Private Sub ResetCheckBox_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ResetCheckBox.CheckedChanged
        ' The reset controls follow the check box, and the back color marks the disabled text box.
        Me.ResetButton.Enabled = Me.ResetCheckBox.Checked
        Me.ResetNumberTextBox.Enabled = Me.ResetCheckBox.Checked
        Me.ResetNumberTextBox.BackColor = IIf(Me.ResetNumberTextBox.Enabled, System.Drawing.SystemColors.Window, System.Drawing.SystemColors.Control)
    End Sub
#End Region

#Region " 输入值判断 "

    Private Sub ResetNumberTextBox_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles ResetNumberTextBox.KeyPress

        ' Non-digit keys are rejected. Once the box already holds 10 characters, every key except
        ' Backspace is rejected. Backspace always passes so the user can erase.
        If (Not IsNumeric(eventArgs.KeyChar) Or Me.ResetNumberTextBox.Text.Length > 9) And Not (eventArgs.KeyChar = ChrW(8)) Then eventArgs.Handled = True

    End Sub
#End Region

#Region "编号"

#Region "字符串拼接"
    ''' <summary>
    ''' Rebuilds the rule's name and part list from the grid, skipping the sync row and blank rows.
    ''' Callers check m_segmentErr or CheckValid afterwards.
    ''' </summary>
    Private Sub SaveSegment()
        On Error GoTo L1

        Dim i As Integer
        Dim objPartId As CESType_IdPart
        Dim intVal As Integer

        ' Cleared first, so an earlier failure does not block the next OK.
        Me.m_segmentErr = False
        Me.m_objStdIdEdt.Name = PubFunc.ClearSpecChar(Me.NameTextBox.Text)

        Dim num As Integer = Me.PartsGrid.RowCount - 1

        ' Parts are cleared before re-adding, so grid order becomes part order.
        Me.m_objStdIdEdt.ClearParts()

        For i = 0 To num

            ' Under sync, row 0 is the server-prefix row, not a stored part.
            If i = 0 AndAlso SessionContext.Home.UseSync Then
                Continue For
            End If

            If Not Me.IsNullLine(i) Then
                ' Each part starts with every field zeroed, so only the field for its type carries
                ' a value.
                objPartId = New CESType_IdPart
                With objPartId
                    .FixText = ""
                    .NumLen = 0
                    .SysVar = 0
                    .YmdStyle = 0
                    .PartId = 0
                End With

                ' The type comes from the hidden PartType column. Combo text is mapped back to a
                ' value through GetCboValue, and a length is truncated with Fix.
                objPartId.PartType = CInt(Me.PartsGrid.Text(i, GridColumn.PartType))
                Select Case objPartId.PartType
                    Case CESEnum_IdPartType.FixText
                        objPartId.FixText = Me.PartsGrid.Text(i, GridColumn.Content)
                    Case CESEnum_IdPartType.SysVar
                        intVal = GetCboValue(Me.SysVarCombo, Me.PartsGrid.Text(i, GridColumn.Content))
                        objPartId.SysVar = intVal
                    Case CESEnum_IdPartType.YmdStyle
                        objPartId.YmdStyle = GetCboValue(Me.DateStyleCombo, Me.PartsGrid.Text(i, GridColumn.Content))
                    Case CESEnum_IdPartType.NumLen
                        objPartId.NumLen = CInt(Fix(Me.PartsGrid.Text(i, GridColumn.Content)))
                End Select

                ' An empty PartId marks a part not yet stored, which is saved as 0.
                objPartId.PartId = CInt(IIf(Me.PartsGrid.Text(i, GridColumn.PartId) = "", 0, Me.PartsGrid.Text(i, GridColumn.PartId)))
                Me.m_objStdIdEdt.AddPart(objPartId)
            End If
        Next i

L0:
        Exit Sub
' Any error ends the rebuild with a message. Parts added before the error stay in the list.
L1:
        Me.m_segmentErr = True
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Sub

    Public Shared Function GetCboValue(ByVal cbo As ControlLibrary.MyCbo, ByVal text As String) As Integer
        Dim intNo As Integer

        ' Returns the item value of the first entry whose text equals `text`, compared
        ' case-insensitively. If none matches, the function ends without Return and gives 0.
        For intNo = 0 To cbo.Items.Count - 1
            If cbo.Items(intNo).text = text Then
                Return cbo.Items(intNo).item
            End If
        Next
    End Function

#End Region

    Private Sub PartsGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles PartsGrid.CellEndEdit
        Dim lngRowNo As Integer
        Dim strTemp As String

        ' After a part cell is edited: a drop-down choice is copied into the cell, and a sequence
        ' length must be a whole number from 1 to 20. A non-empty Content, or a newly chosen
        ' form-variable type, updates the part and refreshes sample and pattern. A changed
        ' TypeName clears Content and records the new type.
        Try
            lngRowNo = e.RowIndex

            If PartsGrid.CurrentCell Is Nothing Then Exit Sub

            If PartsGrid.CurrentCell.ColumnIndex = PartsGrid.ColumnIndex(GridColumn.Content) Then
                '当选择了变量时,把下拉列表的值写回表格
                Select Case PartsGrid.CurrentRow.Cells(PartsGrid.ColumnIndex(GridColumn.TypeName)).Value
                    Case CESEnum_IdPartType.SysVar
                        ' ApplyCboValue writes the drop-down's text into the cell and removes the
                        ' drop-down.
                        ApplyCboValue(sender, e)
                    Case CESEnum_IdPartType.YmdStyle
                        ApplyCboValue(sender, e)
                    Case CESEnum_IdPartType.NumLen

                        '设置最大长度
                        strTemp = PartsGrid.Text(lngRowNo, GridColumn.Content)

                        ' For example, "25", "0" or "abc" show message R53626 and empty the cell,
                        ' so no part is updated. "8" is accepted and also caps ResetNumberTextBox
                        ' at 8 characters.
                        If Not ExcelFileHelper.IsWholeNumber(strTemp) _
                            OrElse CInt(strTemp) <= 0 _
                            OrElse CInt(strTemp) > 20 Then ' 编号长度最大为20
                            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R53626"))
                            PartsGrid.Text(lngRowNo, GridColumn.Content) = ""
                            Exit Sub
                        End If

                        ResetNumberTextBox.MaxLength = CInt(strTemp)

                End Select
            End If

            ' A form variable needs no Content, so choosing that type alone is enough to update
            ' the part.
            If (e.ColumnIndex = PartsGrid.ColumnIndex(GridColumn.Content) AndAlso PartsGrid.CurrentCell.Value <> "") _
            OrElse (e.ColumnIndex = PartsGrid.ColumnIndex(GridColumn.TypeName) AndAlso PartsGrid.CurrentCell.Value = CESEnum_IdPartType.VariableHead) Then

                UpdateCurrentPart(CType(CInt(PartsGrid.CurrentRow.Cells(PartsGrid.ColumnIndex(GridColumn.TypeName)).Value), CESEnum_IdPartType))

            End If

            '当改变组成类别时，自动清理选项，并设置partType为当前类别
            If PartsGrid.CurrentCell.ColumnIndex = PartsGrid.ColumnIndex(GridColumn.TypeName) Then
                ' PartType differs from TypeName only right after the type was changed. Content
                ' written for the old type no longer fits, so it is cleared.
                If PartsGrid.CurrentRow.Cells(PartsGrid.ColumnIndex(GridColumn.PartType)).Value <> PartsGrid.CurrentRow.Cells(PartsGrid.ColumnIndex(GridColumn.TypeName)).Value Then
                    PartsGrid.CurrentRow.Cells(PartsGrid.ColumnIndex(GridColumn.Content)).Value = ""
                    PartsGrid.CurrentRow.Cells(PartsGrid.ColumnIndex(GridColumn.PartType)).Value = PartsGrid.CurrentRow.Cells(PartsGrid.ColumnIndex(GridColumn.TypeName)).Value
                End If
            End If

        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Button states follow the selected row.
    ''' </summary>
    Private Sub PartsGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartsGrid.SelectionChanged
        Me.SetCboIdPart()
    End Sub

#Region "初始化选择列表"

    ''' <summary>
    ''' 设置选择下拉列表
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetCboShow(ByVal sender As Object, _
                        ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs, _
                      ByRef cbo As ArrayList)

        ' Read-only cells, such as the sync row, keep the plain text editor.
        If Me.PartsGrid.CurrentCell.ReadOnly Then Exit Sub

        Dim cmbDetl As System.Windows.Forms.TextBox
        Dim pnlCbo As System.Windows.Forms.Panel

        ' The grid's text editor sits inside a panel. The panel is emptied, and a combo editing
        ' control bound to the item list by text and item is placed in it. Only one combo exists
        ' at a time, because an earlier one is disposed first.
        cmbDetl = CType(e.Control, TextBox)
        pnlCbo = CType(cmbDetl.Parent, Panel)

        pnlCbo.Controls.Clear()
        pnlCbo.Dock = DockStyle.Fill

        If Not m_objCbo Is Nothing Then m_objCbo.Dispose()
        m_objCbo = New System.Windows.Forms.DataGridViewComboBoxEditingControl
        pnlCbo.Controls.Add(m_objCbo)
        With m_objCbo

            .DropDownStyle = ComboBoxStyle.DropDownList
            .EditingControlDataGridView = CType(sender, DataGridView)
            .DataSource = cbo
            .DisplayMember = "text"
            .ValueMember = "item"
            ' The combo starts on the cell's current text.
            .Text = cmbDetl.Text
            .Dock = DockStyle.Fill
            .BringToFront()

        End With
        ' The text box is re-added behind the combo, which was already brought to front.
        pnlCbo.Controls.Add(cmbDetl)
        cmbDetl.Dock = DockStyle.Fill
    End Sub

    ''' <summary>
    ''' 设置输入控件是否可见
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared Sub SetEditControlShow(ByVal sender As Object, _
                      ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs, ByVal bl As Boolean)

        Dim datInputTxt As System.Windows.Forms.TextBox    'dataGridView输入控件

        ' With bl False the text editor is made read-only and disabled, so the cell cannot be
        ' typed in.
        datInputTxt = CType(e.Control, TextBox)
        datInputTxt.ReadOnly = Not bl
        datInputTxt.Enabled = bl

    End Sub

#End Region


    ''' <summary>
    ''' 设置cbo控件的值到grid内
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ApplyCboValue(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Does nothing when no combo is open. Otherwise the combo's display text goes into the
        ' current cell (column mapped through RealColumnIndex). The combo is then removed and
        ' disposed, so the next edit creates a fresh one.
        If Not Me.m_objCbo Is Nothing Then
            Dim lngColNo As Integer = Me.PartsGrid.RealColumnIndex(Me.PartsGrid.CurrentCell.ColumnIndex)

            Me.PartsGrid.Text(Me.PartsGrid.CurrentRowIndex, lngColNo) = Me.m_objCbo.Text

            '删除此控件
            CType(Me.m_objCbo.Parent, Panel).Controls.Remove(Me.m_objCbo)
            Me.m_objCbo.Dispose()
            Me.m_objCbo = Nothing
        End If

    End Sub

    ''' <summary>
    ''' 编辑状态下抑制显示组建
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PartsGrid_EditingControlShowing(ByVal sender As Object, _
                                          ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) _
    Handles PartsGrid.EditingControlShowing

        Dim rowNo As Integer

        ' Chooses the editor for a Content cell by the row's type. Fixed text and sequence length
        ' get free text, and system variable and date style get a drop-down. Form variable and any
        ' other type, including blank, get a locked editor.
        rowNo = Me.PartsGrid.CurrentRowIndex

        Me.SetCboIdPart()

        If Me.PartsGrid.CurrentCell.ColumnIndex = Me.PartsGrid.ColumnIndex(GridColumn.Content) Then

            Select Case Me.PartsGrid.CurrentRow.Cells(Me.PartsGrid.ColumnIndex(GridColumn.TypeName)).Value

                Case CESEnum_IdPartType.FixText
                    SetEditControlShow(sender, e, True)

                Case CESEnum_IdPartType.SysVar
                    SetCboShow(sender, e, InitIdSysVarList())

                Case CESEnum_IdPartType.YmdStyle
                    SetCboShow(sender, e, InitIdYmdStyleList())

                Case CESEnum_IdPartType.NumLen
                    SetEditControlShow(sender, e, True)

                Case CESEnum_IdPartType.VariableHead
                    SetEditControlShow(sender, e, False)

                Case Else
                    SetEditControlShow(sender, e, False)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' 初始化系统变量选择下拉框
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared Function InitIdSysVarList() As ArrayList
        ' The item values 1, 2, 8, 9 and 10 are what SysVar stores, and the texts are what the
        ' grid shows. ShowFormInfo and GetCboValue depend on this list and the grid drop-down
        ' matching.
        Dim lstSysVar As ArrayList = New ArrayList

        With lstSysVar
            .Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R53629", "当前用户部门编号"), 1))
            .Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R53630", "当前用户所在部门"), 2))
            .Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R53631", "当前用户所在机构"), 8))
            .Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R53632", "当前用户姓名"), 9))
            .Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R53633", "当前用户登录帐号"), 10))
        End With

        Return lstSysVar
    End Function

    ''' <summary>
    ''' 初始化日期选择下拉框
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared Function InitIdYmdStyleList() As ArrayList
        ' Item values 1 to 7 are the stored YmdStyle, and the display texts are the localized
        ' format strings.
        Dim lstDateSty As ArrayList = New ArrayList

        With lstDateSty
            .Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R53634", "YYMM"), 1))
            .Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R53635", "YYYYMM"), 2))
            .Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R53636", "YYMMDD"), 3))
            .Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R53637", "YYYYMMDD"), 4))
            .Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R53638", "YY"), 5))
            .Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R53639", "YYYY"), 6))
            .Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R53640", "MMDD"), 7))
        End With

        Return lstDateSty
    End Function

    Private Shared Function InitPartTypeList() As ArrayList
        ' Value 0 is the blank entry that IsNullLine treats as an empty row.
        Dim lstPartTy As ArrayList = New ArrayList

        With lstPartTy
            .Add(New ControlLibrary.CboItem("", 0))
            .Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R53622", "固定文字"), 1))
            .Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R53620", "系统变量"), 2))
            .Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R53621", "日期变量"), 3))
            .Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R53623", "顺序号位数"), 4))
            .Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R53653", "表单变量"), 5))
        End With

        Return lstPartTy
    End Function

#End Region

#Region "按钮事件"

    Private Sub OkButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OkButton.Click
        '按钮确定
        On Error GoTo L0
        Dim i As Integer

        If Not Me.CheckInput() Then Exit Sub

        '添加编号字符串:节点
        Me.SaveSegment()
        ' SaveSegment has already shown its own error.
        If Me.m_segmentErr Then Exit Sub

        If Not Me.m_objStdIdEdt.CheckValid() Then
            '出错提示
            Err.Raise(Me.m_objStdIdEdt.ErrNumber, , Me.m_objStdIdEdt.ErrDescription)
            Exit Sub
        End If

        Dim errValue As String

        With Me.m_objStdIdEdt

            ' Special characters are stripped from the name here as well, as SaveSegment does.
            .Name = PubFunc.ClearSpecChar(Me.NameTextBox.Text)

            .ClassId = Me.m_classId

            '编号的重用方式
            Dim arrRadio(4) As System.Windows.Forms.RadioButton
            arrRadio(0) = Me.NoReuseRadio
            arrRadio(1) = Me.AnyReuseRadio
            arrRadio(2) = Me.DailyReuseRadio
            arrRadio(3) = Me.MonthlyReuseRadio
            arrRadio(4) = Me.YearlyReuseRadio

            ' The checked radio's index (0 to 4) is cast to CESEnum_IdReuse. If none is checked,
            ' Reuse keeps its previous value.
            For i = 0 To 4
                If arrRadio(i).Checked = True Then
                    .Reuse = CType(i, CESEnum_IdReuse)
                    Exit For
                End If
            Next i

            ' The creator is set only while CreUid is still 0, which is the case for a new rule.
            ' The updater is set on every save.
            If .CreUid = 0 Then
                .CreUid = SessionContext.ConnState.loginInfo.userId
                .CreUName = SessionContext.ConnState.loginInfo.userName
            End If
            .UpdUid = SessionContext.ConnState.loginInfo.userId
            .UpdUName = SessionContext.ConnState.loginInfo.userName

            .OtherCanUpd = Me.OtherCanChangeCheckBox.Checked
        End With

        errValue = ""
        ' CheckUnique fills errValue with detail when the rule clashes, and error 53628 carries
        ' that detail.
        If Not m_objStdIdRepo.CheckUnique(Me.m_objStdIdEdt, errValue) Then
            ErrorControl.RaiseError(53628, "", errValue)
        End If

        '保存自动编号
        If Me.a_idName = "" Then
            ' An empty a_idName means the form was opened for a new rule.
            If Not Me.m_objStdIdRepo.Add(Me.m_objStdIdEdt) Then
                Err.Raise(Me.m_objStdIdRepo.ErrNumber, , Me.m_objStdIdRepo.ErrDescription)
            End If
        Else
            '更新自动编号
            If Not Me.m_objStdIdRepo.Update(Me.m_objStdIdEdt) Then
                Err.Raise(Me.m_objStdIdRepo.ErrNumber, , Me.m_objStdIdRepo.ErrDescription)
            End If
        End If
        ' a_idName now holds the saved name, which ShowAndReturn passes back.
        Me.a_idName = Me.m_objStdIdEdt.Name
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()

        Exit Sub
L0:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text & Err.Source, True, 0)
    End Sub


    ''' <summary>
    ''' 检测窗体中输入项目的有效性
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CheckInput() As Boolean
        ' Requires a name, and non-empty Content for every part row except form variables. Blank
        ' rows other than the last are removed. A failed check is raised through ErrorControl,
        ' jumps to L0, is reported, and returns False.
        On Error GoTo L0
        Dim i As Integer

        '判断是否必填属性
        If PubFunc.ClearSpecChar(Me.NameTextBox.Text) = "" Then
            Me.PatternTab.Select()
            '请输入自动编号名称 
            ErrorControl.RaiseError(53627, "")
            Me.NameTextBox.Focus()
        End If

        '去除grid中的空白行，并且检查数据内容
        For i = Me.PartsGrid.RowCount - 1 To 0 Step -1

            ' Walking from the bottom keeps indexes valid while removing. The final blank row is
            ' kept as the entry row.
            If Me.IsNullLine(i) Then
                If i <> Me.PartsGrid.RowCount - 1 Then
                    Me.PartsGrid.Rows.RemoveAt(i)
                End If
            ElseIf Me.PartsGrid.Text(i, GridColumn.PartType) <> CStr(CESEnum_IdPartType.VariableHead) _
            AndAlso Trim(Me.PartsGrid.Text(i, GridColumn.Content)) = "" Then
                Me.PatternTab.Select()
                '自定义类型的组成说明不能为空
                ErrorControl.RaiseError(53652, "")
            End If

        Next

        Return True
L0:
        CheckInput = False
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text & Err.Source, True, 0)
    End Function

    ''' <summary>
    ''' 判断是否有空行
    ''' </summary>
    ''' <param name="intRow"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function IsNullLine(ByVal intRow As Integer) As Boolean
        ' A row counts as blank when its TypeName is empty or 0 (the blank type entry); Content is
        ' not examined.
        If Me.PartsGrid.Text(intRow, GridColumn.TypeName) = "" _
        Or Me.PartsGrid.Text(intRow, GridColumn.TypeName) = "0" Then
            Return True
        End If
        Return False
    End Function

    Private Sub MoveUpButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MoveUpButton.Click
        '按钮上移
        Dim smp As String = ""
        ' Hides the auxiliary editors, moves the current row up, and rebuilds the parts from the
        ' grid. It then refreshes sample and pattern, or clears them and shows the validation
        ' error.
        Me.DateStyleCombo.Visible = False
        Me.SysVarCombo.Visible = False
        Me.CharTextBox.Visible = False

        '对Grid进行上移
        Me.PartsGrid.UpRow(-1)

        Me.SaveSegment()

        ' A valid rule gets its sample from the repository. smp stays empty, so ShowErrorMessage
        ' shrinks the form back.
        If Me.m_objStdIdEdt.CheckValid Then
            '刷新样例和用法
            Me.ExampleTextBox.Text = FillPrefix(Me.m_objStdIdRepo.GetSample(Me.m_objStdIdEdt))
            Me.PatternTextBox.Text = FillPrefix(Me.GetIdSection())
        Else
            smp = Me.m_objStdIdEdt.ErrDescription
            Me.ExampleTextBox.Text = ""
            Me.PatternTextBox.Text = ""
        End If
        Call ShowErrorMessage(smp)

        Call SetCboIdPart()
    End Sub

    Private Sub MoveDownButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MoveDownButton.Click
        '按钮下移
        Dim smp As String = ""
        ' Same steps as MoveUpButton_Click, but the current row moves down.
        Me.DateStyleCombo.Visible = False
        Me.SysVarCombo.Visible = False
        Me.CharTextBox.Visible = False

        Me.PartsGrid.DownRow(-1)

        Me.SaveSegment()

        If Me.m_objStdIdEdt.CheckValid Then
            '刷新样例和用法
            Me.ExampleTextBox.Text = FillPrefix(Me.m_objStdIdRepo.GetSample(Me.m_objStdIdEdt))
            Me.PatternTextBox.Text = FillPrefix(Me.GetIdSection())
        Else
            smp = Me.m_objStdIdEdt.ErrDescription
            Me.ExampleTextBox.Text = ""
            Me.PatternTextBox.Text = ""
        End If
        Call ShowErrorMessage(smp)

        Call SetCboIdPart()
    End Sub

    ''' <summary>
    ''' 获取编号格式
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetIdSection() As String
        ' Builds the pattern text from the grid rows and stores it in Pattern. Fixed text is
        ' copied as is, and a sequence length becomes one n per digit in angle brackets. Each form
        ' variable becomes <Var1>, <Var2> and so on in order, and other types put their Content in
        ' angle brackets. For example, fixed "PO", date "YYMM" and length 4 give PO<YYMM><nnnn>.
        On Error GoTo L1

        Dim strSecTionAll As String = ""
        Dim i As Integer
        Dim tabNo As Integer
        Dim endRow As Integer
        Dim strSvar As String = ""
        Dim j As Integer

        endRow = Me.PartsGrid.RowCount

        ' Trailing blank rows are excluded from the loop.
        endRow -= Me.GetBlankRowCount()

        tabNo = 1

        For i = 0 To endRow - 1

            ' The sync row is skipped, so it adds nothing to the pattern; FillPrefix adds the
            ' marker instead.
            If i = 0 AndAlso SessionContext.Home.UseSync Then
                Continue For
            End If

            If Not Me.IsNullLine(i) Then

                Select Case Me.PartsGrid.Text(i, GridColumn.PartType)
                    Case CESEnum_IdPartType.NumLen
                        If Me.PartsGrid.Text(i, GridColumn.Content) <> "" Then
                            strSvar = ""
                            For j = 1 To CInt(Me.PartsGrid.Text(i, GridColumn.Content))
                                strSvar &= "n"
                            Next
                        End If
                        strSecTionAll = strSecTionAll & "<" & strSvar & ">"
                    Case CESEnum_IdPartType.FixText
                        strSecTionAll &= Me.PartsGrid.Text(i, GridColumn.Content)

                    Case CESEnum_IdPartType.VariableHead

                        strSecTionAll = strSecTionAll & "<Var" & CStr(tabNo) & ">"
                        tabNo += 1

                    Case Else
                        strSecTionAll = strSecTionAll & "<" & Me.PartsGrid.Text(i, GridColumn.Content) & ">"
                        ' Line breaks are removed from the whole accumulated string after each
                        ' such part.
                        strSecTionAll = Replace(strSecTionAll, vbCrLf, "")
                End Select

            End If
        Next i

        Me.m_objStdIdEdt.Pattern = strSecTionAll

L0:
        Return strSecTionAll
L1:
        ' On error the returned pattern is empty.
        strSecTionAll = ""
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Function

    Private Sub DeleteRowButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DeleteRowButton.Click
        '按钮删除
        Dim lngRowNo As Integer
        Dim smp As String = ""

        ' Removes the current row, then rebuilds the parts and refreshes sample and pattern as the
        ' move buttons do. SetBtnIdStyle keeps this button disabled for the trailing blank row and
        ' the sync row.
        Me.DateStyleCombo.Visible = False
        Me.SysVarCombo.Visible = False
        Me.CharTextBox.Visible = False

        lngRowNo = Me.PartsGrid.CurrentRowIndex
        ' -1 means there is no current row.
        If lngRowNo > -1 Then
            Me.PartsGrid.Rows.RemoveAt(lngRowNo)
        End If

        Me.SaveSegment()

        If Me.m_objStdIdEdt.CheckValid Then
            '刷新样例和用法
            Me.ExampleTextBox.Text = FillPrefix(Me.m_objStdIdRepo.GetSample(Me.m_objStdIdEdt))
            Me.PatternTextBox.Text = FillPrefix(Me.GetIdSection())
        Else
            smp = Me.m_objStdIdEdt.ErrDescription
            Me.ExampleTextBox.Text = ""
            Me.PatternTextBox.Text = ""
        End If
        Call ShowErrorMessage(smp)

        Call SetCboIdPart()
    End Sub

#End Region

#Region " 更新当前组成"
    ''' <summary>
    ''' 根据当前行更新编号组成，并刷新样例和编号格式
    ''' </summary>
    ''' <param name="partType"></param>
    ''' <remarks></remarks>
    Private Sub UpdateCurrentPart(ByVal partType As CESEnum_IdPartType)
        Dim blankRows As Integer
        Dim rowNo As Integer
        Dim partIndex As Integer
        Dim objPart As CESType_IdPart
        Dim smp As String = ""

        ' Builds a part from the current row only and writes it into Parts at the matching index,
        ' without rebuilding the list. Under sync the index is the row minus one; for example, row
        ' 3 is Parts(2). An index past the end appends. A rejected append resets the row to blank,
        ' then shows and raises the error, which CellEndEdit's Catch reports.
        objPart = New CESType_IdPart
        rowNo = Me.PartsGrid.CurrentRowIndex
        blankRows = Me.GetBlankRowCount()

        Select Case partType
            Case CESEnum_IdPartType.FixText
                objPart.FixText = Me.PartsGrid.Text(rowNo, GridColumn.Content)
            Case CESEnum_IdPartType.SysVar
                objPart.SysVar = GetCboValue(Me.SysVarCombo, Me.PartsGrid.Text(rowNo, GridColumn.Content))
            Case CESEnum_IdPartType.YmdStyle
                objPart.YmdStyle = GetCboValue(Me.DateStyleCombo, Me.PartsGrid.Text(rowNo, GridColumn.Content))
            Case CESEnum_IdPartType.NumLen
                objPart.NumLen = CInt(Fix(Me.PartsGrid.Text(rowNo, GridColumn.Content)))
        End Select

        objPart.PartType = partType
        objPart.PartId = CInt(IIf(Me.PartsGrid.Text(rowNo, GridColumn.PartId) = "", 0, Me.PartsGrid.Text(rowNo, GridColumn.PartId)))

        partIndex = rowNo
        If SessionContext.Home.UseSync Then
            partIndex -= 1
        End If

        If partIndex > Me.m_objStdIdEdt.PartNum - 1 Then
            If Not Me.m_objStdIdEdt.AddPart(objPart) Then
                Me.PartsGrid.Text(rowNo, GridColumn.PartId) = CStr(0)
                Me.PartsGrid.Text(rowNo, GridColumn.Content) = ""
                Me.PartsGrid.Text(rowNo, GridColumn.PartType) = CStr(0)
                Me.PartsGrid.Text(rowNo, GridColumn.TypeName) = CStr(0)
                ShowErrorMessage(Me.m_objStdIdEdt.ErrDescription)
                Err.Raise(Me.m_objStdIdEdt.ErrNumber, Me.m_objStdIdEdt.ErrSource, Me.m_objStdIdEdt.ErrDescription)
                Exit Sub
            End If
        Else
            Me.m_objStdIdEdt.Parts(partIndex) = objPart
        End If

        ' Then refreshes sample and pattern, or clears them and shows the validation error.
        If Me.m_objStdIdEdt.CheckValid() Then
            '刷新样例和用法
            Me.ExampleTextBox.Text = FillPrefix(Me.m_objStdIdRepo.GetSample(Me.m_objStdIdEdt))
            Me.PatternTextBox.Text = FillPrefix(Me.GetIdSection())
        Else
            smp = Me.m_objStdIdEdt.ErrDescription
            Me.ExampleTextBox.Text = ""
            Me.PatternTextBox.Text = ""
        End If

        ShowErrorMessage(smp)
    End Sub

#End Region

#Region " 选择自动编号分类"
    Private Sub SelectClassButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectClassButton.Click
        Dim addNewClass As Boolean
        Dim uiStyle As CESEnum_StdType = CESEnum_StdType.JB

        ' The dialog is given m_classId and m_classFullName, and the text box is refreshed from
        ' the name when it returns True.
        addNewClass = False

        If CMControl.ShowSelectStdDialog(uiStyle, Me.m_classId, Me.m_classFullName, "", True, addNewClass) Then
            Me.StdClassTextBox.Text = Me.m_classFullName
        End If
        ' m_addNewId is set only here, and ShowAndReturn returns it as addNew.
        If addNewClass Then Me.m_addNewId = True '表示从类别自定义中新增加了自动编号

    End Sub
#End Region

    Private Sub PartsGrid_SelectedIndexChanged(ByVal rowNo As Integer, ByVal colNo As Integer, ByVal cellValue As Object, ByVal txt As String) Handles PartsGrid.SelectedIndexChanged

        ' Column 1 is the type column. Choosing a type in the last row appends a new blank row.
        ' Clearing the type in the next-to-last row while the last row is blank removes that last
        ' row, so two blank rows do not pile up at the end.
        If colNo = 1 Then

            If rowNo = Me.PartsGrid.RowCount - 1 Then
                If txt <> "" Then
                    Me.LoadBlankRow()
                End If
            ElseIf rowNo = Me.PartsGrid.RowCount - 2 Then
                If txt = "" AndAlso Me.IsNullLine(Me.PartsGrid.RowCount - 1) Then
                    '移除到最后一行的空行
                    Me.PartsGrid.Rows.RemoveAt(Me.PartsGrid.RowCount - 1)
                End If
            End If

            Me.SetCboIdPart()
        End If

    End Sub

    Private Sub LoadBlankRow()
        ' Appends a row with type 0, empty content and PartId, and PartType 0, which IsNullLine
        ' treats as blank.
        Me.PartsGrid.Rows.Add()
        Me.PartsGrid.SetRow(Me.PartsGrid.RowCount - 1, 0, "", "", 0)

    End Sub

    ''' <summary>
    ''' 获取末尾空白行的行数
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetBlankRowCount() As Integer
        ' Counts consecutive blank rows from the bottom, stopping at the first filled row. For
        ' example, rows filled, filled, blank, blank give 2, and an empty grid gives 0.
        If Me.PartsGrid.RowCount = 0 Then
            Return 0
        End If

        Dim intBlankLine As Integer = 0
        For i As Integer = Me.PartsGrid.RowCount - 1 To 0 Step -1
            If Me.IsNullLine(i) = False Then
                Exit For
            Else
                intBlankLine = intBlankLine + 1
            End If
        Next i

        Return intBlankLine

    End Function

    ''' <summary>
    ''' 启用同步时在编号前加上服务器字头
    ''' </summary>
    ''' <param name="str"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FillPrefix(ByVal str As String) As String
        ' Empty or Nothing input is returned unchanged, so no marker appears when there is no
        ' sample or pattern. Otherwise, under sync, the server-prefix text in angle brackets is
        ' prepended to mirror grid row 0.
        If String.IsNullOrEmpty(str) Then
            Return str
        End If

        If SessionContext.Home.UseSync Then
            str = "<" & DpiScaler.LocalizeText("R53655", "服务器字头") & ">" & str
        End If

        Return str
    End Function

End Class

End Namespace
