' Edits what a template field's link leads to: a fixed template, one of several templates chosen
' by condition, an external URL or a network-disk address, plus which field values travel with it.
' ShowFor picks the structured or attached field, Form_Load builds the local field list and calls
' LoadFldLink, and cmdOk_Click validates with Checklegal, refills the field's FldLinks and saves
' it through the matching repository. Template targets are TmplGrid rows whose hidden columns hold
' each target's parameter string, mode and flags, while grdPara and the option controls show only
' the row at _currEditRowIndex. LinkParaGotFocus loads a row into those controls and SaveLastTmp
' writes them back, so SaveLastTmp has to run before the selection or the rows change. Parameters
' are comma-separated items: 'toId=fromId', with ':match:fill' appended in mode 3, for templates,
' and 'name=fromId' for URL and disk links.
Option Compare Text

Namespace ObtaTor
Friend Class FieldLinkDialog

    ''' <summary>
    ''' Column numbers of grdPara as passed to its Text and Value members; SetGrdParaLayout adds the
    ''' columns in this order, and much of the code uses the bare numbers 3 to 7 for the same
    ''' columns. FromFld and ToFld hold field ids, while the Name columns hold the 'table.field'
    ''' text that is shown.
    ''' </summary>
    Private Enum ParaGridColumn
        FromFldName = 1
        Op = 2
        ToFldName = 3
        FromFld = 4
        ToFld = 5
        Match = 6
        Fill = 7
    End Enum

    ''' <summary>
    ''' Column numbers of TmplGrid, one row per link target; ClearTmpGrid creates the columns in
    ''' this order and gives a visible width only to RtName and OpCond. Several methods use bare
    ''' numbers for the same columns, e.g. 5 for EditMode and 8 for CheckAuth.
    ''' </summary>
    Private Enum TmplGridColumn
        RtId = 1
        RtName = 2
        OpCond = 3
        LinkPara = 4
        EditMode = 5
        IgnoreFill = 6
        DefaultOp = 7
        CheckAuth = 8
        CloseOriCase = 9
    End Enum

    ' 成员变量声明 
    Private _targetFld As ESRtField
    ''' <summary>
    ''' ShowFor sets _targetFld when the id is a structured field and otherwise sets _aTtchFld;
    ''' loading and saving test _targetFld first and fall back to the attached field.
    ''' </summary>
    Private _aTtchFld As ESAttchField
    Private _targetTmp As ESRtTable
    Private _dstRtFldRepo As ESRtFieldRepo = New ESRtFieldRepo
    ''' <summary>
    ''' Field id (as text) to 'table.field' for the edited template's own table and its detail
    ''' tables, filled once in Form_Load; the source side of every parameter is picked from it.
    ''' </summary>
    Private _fldDictionary As New Dictionary(Of String, String)
    ''' <summary>
    ''' QryOnly of the chosen target template; while True, LoadFldSet finds no editable fields,
    ''' which leaves open mode 2 as the only choice.
    ''' </summary>
    Private _qryOnly As Boolean
    ''' <summary>
    ''' TmplGrid row whose settings are currently shown in grdPara and the option controls; -1 means
    ''' none, and SaveLastTmp then writes nothing.
    ''' </summary>
    Private _currEditRowIndex As Integer = -1
    ''' <summary>
    ''' Templates the user may link to, fetched when targets are picked and indexed by RtId to read
    ''' QryOnly; Nothing until the picker has been used.
    ''' </summary>
    Private _qrTmp As TemplateList
    ''' <summary>
    ''' Field id to 'table.field' of the current target template, holding either all of its fields
    ''' or only editable ones depending on the open mode; rebound by LoadFldSet and cleared when the
    ''' link type changes.
    ''' </summary>
    Private _dictRelated As New Dictionary(Of String, String)

    ' 构造函数
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()

        InitializeComponent()

    End Sub

#Region "事件处理"
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '关闭窗口 
        Me.Close()
    End Sub

#Region "参数设置"
    Private Sub cmdDelRow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelRow.Click
        ' 空表则返回
        If grdPara.RowCount = 0 Then
            Exit Sub
        End If

        grdPara.Rows.Remove(grdPara.CurrentRow)
        ' Keeps grdPara from being empty: deleting the last row adds a fresh one, and as row 0 it
        ' again gets the edited field as its source.
        If grdPara.RowCount = 0 Then
            cmdNewRow_Click(cmdNewRow, New System.EventArgs)
        End If

    End Sub

    ''' <summary>
    ''' Appends a parameter row with the arrow marker in the Op column. Only the first row of a
    ''' structured field is prefilled with that field's name and id; attached fields start blank.
    ''' </summary>
    Private Sub cmdNewRow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNewRow.Click
        With grdPara
            .RowCount = .RowCount + 1
            .Text(.RowCount - 1, ParaGridColumn.Op) = "-->"
            If .RowCount = 1 AndAlso _targetFld IsNot Nothing Then
                .Text(0, ParaGridColumn.FromFldName) = _targetTmp.Name & "." & _targetFld.Name
                .Text(0, ParaGridColumn.FromFld) = _targetFld.Id
            End If
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Order matters: the shown row is written back first, so Checklegal and the loops below see
    ''' the current controls. Any raised error ends in ErrH, which reports it and keeps the dialog
    ''' open.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        On Error GoTo ErrH

        ' 赋值参数到第二个表格
        If TmplGrid.RowCount > 0 Then
            SaveLastTmp()
        End If

        ' 合法性检查 
        If Checklegal() = False Then
            Exit Sub
        End If

        Dim i As Integer
        Dim row As ESRtFldLink
        ' 获取保存对象,并清空对象
        Dim aEsLinks As ESRtFldLinks = New ESRtFldLinks()

        If Not _targetFld Is Nothing Then
            aEsLinks = _targetFld.FldLinks
        Else
            aEsLinks = _aTtchFld.FldLinks
        End If

        ' The collection is cleared and refilled in place, so it ends up holding only what the
        ' dialog shows; a failed check above returns before this point and leaves it untouched.
        aEsLinks.Clear()
        Dim mESAttchFieldRepo As ESAttchFieldRepo
        ' URL and network-disk links store a single link whose LinkPara joins every grdPara row as
        ' 'column 3=column 4', e.g. rows (id, 7) and (code, 9) give 'id=7,code=9'; a lone blank
        ' row gives '=', which GetFldLinkTos skips on reload.
        If cboLinkType.ItemData = Enum_LinkType.ltUrl OrElse cboLinkType.ItemData = Enum_LinkType.ltNetHd Then
            row = New ESRtFldLink
            With row
                .LinkRtId = ""
                .LinkRtName = ""
                .LinkEditMode = CESEnum_linkOpenType.NoAuto
                .LinkIgnoreFill = False
                If cboLinkType.ItemData = Enum_LinkType.ltUrl Then
                    ' Only URLs have their {table.field} variables turned into {fieldId}; disk
                    ' addresses are saved as typed.
                    .LinkToUrl = LinkVariableToWebFormat(Trim(txtUrl.Text))
                Else
                    .LinkToUrl = Trim(txtUrl.Text)
                End If

                For i = 0 To grdPara.RowCount - 1
                    .LinkPara = CType(.LinkPara & IIf(.LinkPara = "", grdPara.Text(i, 3) & "=" & grdPara.Text(i, 4), "," & grdPara.Text(i, 3) & "=" & grdPara.Text(i, 4)), String)
                Next
            End With
            aEsLinks.Add(row)
        Else
            ' Template links store one link per TmplGrid row, copied from its hidden columns; an
            ' empty EditMode is saved as mode 0, and the flag columns count as set only when they
            ' hold '1'.
            For i = 0 To TmplGrid.RowCount - 1
                row = New ESRtFldLink
                With row
                    .LinkRtId = TmplGrid.Text(i, TmplGridColumn.RtId)
                    .LinkRtName = TmplGrid.Text(i, TmplGridColumn.RtName)
                    .LinkEditMode = IIf(TmplGrid.Text(i, TmplGridColumn.EditMode) = "", "0", TmplGrid.Text(i, TmplGridColumn.EditMode))
                    .LinkIgnoreFill = IIf(TmplGrid.Text(i, TmplGridColumn.IgnoreFill) = "1", True, False)
                    .CheckAuth = IIf(TmplGrid.Text(i, 8) = "1", True, False)
                    .LinkPara = TmplGrid.Text(i, TmplGridColumn.LinkPara)
                    .LinkToUrl = ""
                    .OpCond = TmplGrid.Text(i, TmplGridColumn.OpCond)
                    .CloseOriCase = IIf(TmplGrid.Text(i, 9) = "1", True, False)
                End With
                aEsLinks.Add(row)
            Next i
        End If

        aEsLinks.LinkType = cboLinkType.ItemData
        ' Structured-field save failures are raised into ErrH, while attached-field failures are
        ' reported here; both leave the dialog open.
        If _targetFld IsNot Nothing Then
            ' 保存结构化字段链接设置
            _dstRtFldRepo.Connect(SessionContext.ConnState, "", "")
            If Not _dstRtFldRepo.SaveLink(_targetFld) Then
                Err.Raise(_dstRtFldRepo.ErrNumber, , _dstRtFldRepo.ErrDescription)
            End If
        Else
            ' 保存附属字段链接设置
            mESAttchFieldRepo = New ESAttchFieldRepo
            mESAttchFieldRepo.Connect(SessionContext.ConnState, "", "")
            If Not mESAttchFieldRepo.SaveLink(_aTtchFld) Then
                ErrorControl.EchoError(mESAttchFieldRepo, 0)
                Exit Sub
            End If
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        Exit Sub
ErrH:
        ErrorControl.EchoError(Err.Number, Err.Description, "save", True, 0)
    End Sub

    ''' <summary>
    ''' Builds the parameter string of the shown target from grdPara. Rows lacking either field id
    ''' (columns 4 and 5) are skipped; for the URL type an item is just the target id, otherwise
    ''' 'toId=fromId', and in open mode 3 the Match and Fill states follow as 1 or 0. Example, mode
    ''' 3 with rows (to 101, from 7, Match on) and (to 102, from 8, Fill on): '101=7:1:0,102=8:0:1'.
    ''' No usable rows give an empty string.
    ''' </summary>
    Private Function GetOpCond(ByRef linkType As Enum_LinkType) As String

        Dim curValue As String = ""

        Dim iRow As Integer
        Dim iRowCount As Integer

        Dim s As String
        Dim strList As String = ""
        s = ""
        iRowCount = grdPara.RowCount
        If iRowCount > 0 Then
            With grdPara
                For iRow = 0 To iRowCount - 1
                    If Not .Text(iRow, 5) = "" And Not .Text(iRow, 4) = "" Then
                        s = IIf(linkType = Enum_LinkType.ltUrl, .Text(iRow, 5), .Text(iRow, 5) & "=" & .Text(iRow, 4))
                        If OpenTypeCombo.ItemData = 3 Then
                            s = s & ":" & IIf(CBool(.EditedFormattedValue(iRow, 6)), 1, 0) & ":" & IIf(CBool(.EditedFormattedValue(iRow, 7)), 1, 0)
                        End If
                        PubFunc.AppItemToList(s, strList, ",", False)
                    End If
                Next iRow
            End With
            curValue = strList
        End If
        GetOpCond = curValue
    End Function

    ''' <summary>
    ''' Returns False at the first broken rule, after showing a message and usually selecting the
    ''' row at fault; the result is assigned only at the end, so every early exit yields False. URL
    ''' links need only a non-empty address. Template links need at least one row, at most one row
    ''' without a condition, a condition on the single row of a conditional link, and parameters
    ''' unless the mode is 2; in mode 3 at least one pair must have Match or Fill set.
    ''' </summary>
    Private Function Checklegal() As Boolean
        Dim cols() As String
        Dim nLineNo As Integer
        Dim bln As Boolean
        Dim fldIds() As String, conds() As String
        Dim iRow As Integer, q2 As Integer
        Dim iLinkType As Enum_LinkType

        iLinkType = cboLinkType.ItemData

        '字段链接时的检查
        If iLinkType = Enum_LinkType.ltR Or iLinkType = Enum_LinkType.ltMixR Then

            '没有设置链接到时的检查
            If TmplGrid.RowCount = 0 Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText(25645))
                Exit Function
            End If
        ElseIf iLinkType = Enum_LinkType.ltUrl Then
            '没有设置链接URL时的检查
            If Trim(txtUrl.Text) = "" Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText(25647))
                Exit Function
            End If
        End If

        If iLinkType = Enum_LinkType.ltUrl Then
            bln = True
        Else
            Dim q1 As Integer, a As Integer
            Dim oneRtField As ESRtField
            Dim twoRtField As ESRtField
            Dim mESRtFieldRepo As ESRtFieldRepo = New ESRtFieldRepo
            mESRtFieldRepo.Connect(SessionContext.ConnState, "", "")
            For iRow = 0 To TmplGrid.RowCount - 1
                Dim oncChkCond As String
                ' Counts rows without a condition, and the second one found fails, so at most one
                ' row may lack a condition.
                If TmplGrid.Text(iRow, 3) = "" Then
                    nLineNo = nLineNo + 1

                    If TmplGrid.RowCount > 1 AndAlso nLineNo > 1 Then
                        TmplGrid.SelectedRow(iRow)
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText(29423))
                        Exit Function
                    End If
                    ' A conditional link with a single target must give it a condition, e.g. one
                    ' row with an empty condition fails here, while the same row under ltR passes.
                    If iLinkType = Enum_LinkType.ltMixR AndAlso TmplGrid.RowCount = 1 AndAlso nLineNo > 0 Then
                        TmplGrid.SelectedRow(iRow)
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R29446", "请设置链接模板的应用条件"))
                        Exit Function
                    End If
                End If

                oncChkCond = TmplGrid.Text(iRow, 4)
                ' A blank mode is normalised to '0' in the grid itself, so the checks below and
                ' the later save both see 0.
                If TmplGrid.Text(iRow, 5) = "" Then TmplGrid.Text(iRow, 5) = "0"

                '链接参数为空，且不是"填值"，此情况则不参加链接
                If oncChkCond = "" And TmplGrid.Text(iRow, 5) <> CStr(2) Then
                    ' Selecting the row and reloading it puts the empty parameter list in front of
                    ' the user along with the message.
                    TmplGrid.SelectedRow(iRow)
                    LinkParaGotFocus()
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText(25646))
                    Exit Function
                End If

                '检查字段的对应,如果匹配和填充都没有勾选，则报错  
                If TmplGrid.Text(iRow, 5) = CStr(3) Then
                    ' Sums the Match and Fill flags of all 'to=from:match:fill' items; e.g.
                    ' '101=7:0:0,102=8:0:1' gives q1 = 0 and q2 = 1 and passes, while all zeros
                    ' fail.
                    conds = Split(oncChkCond, ",")
                    q1 = 0
                    q2 = 0
                    For a = 0 To UBound(conds)
                        cols = Split(conds(a), ":")
                        q1 = q1 + cols(1)
                        q2 = q2 + cols(2)
                    Next
                    If q1 = 0 AndAlso q2 = 0 Then
                        TmplGrid.SelectedRow(iRow)

                        ' The message names the fields of the last item left in cols: its 'from'
                        ' id (index 1) is a field of this template and its 'to' id (index 0) a
                        ' field of the target, matching the order of the placeholders.
                        fldIds = Split(cols(0), "=")
                        oneRtField = mESRtFieldRepo.GetOne(fldIds(1))
                        If mESRtFieldRepo.ErrNumber <> 0 Then
                            ErrorControl.EchoError(mESRtFieldRepo.ErrNumber, mESRtFieldRepo.ErrDescription, Me.Text, True, 0)
                            Exit Function
                        End If
                        twoRtField = mESRtFieldRepo.GetOne(fldIds(0))
                        If mESRtFieldRepo.ErrNumber <> 0 Then
                            ErrorControl.EchoError(mESRtFieldRepo.ErrNumber, mESRtFieldRepo.ErrDescription, Me.Text, True, 0)
                            Exit Function
                        End If
                        Dim msg As String = DpiScaler.LocalizeText(59456, "请先设置本模板字段@和链接模板字段@的对应关系（至少勾选匹配或填充中的一项）。")
                        ErrorControl.EchoMsg(DpiScaler.FormatPlaceholders(msg, New Object() {oneRtField.FullName, twoRtField.FullName}))
                        Exit Function
                    End If
                End If
            Next iRow

            bln = True
        End If

        Checklegal = bln
    End Function

    ''' <summary>
    ''' Lets the user pick target templates and syncs TmplGrid with the choice. Conditional links
    ''' allow several templates, with the current rows' ids passed in as the preselection; the other
    ''' types do not. Each picked id is recorded as recently used, and the current row is then
    ''' loaded into the editors. Cancelling the picker changes nothing; errors are reported and the
    ''' dialog stays open.
    ''' </summary>
    Private Sub cmdSelTmp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSelTmp.Click
        Dim FRes() As String, tmpName() As String
        Dim bln As Boolean
        Dim i As Integer
        Dim rcdFldLp As String, tmpId As String
        Dim strFRes As String = ""
        Dim strTmpName As String = ""

        On Error GoTo ErrH
        '取得可选的表单名称
        _qrTmp = TemplateService.GetTemplates(SessionContext.ConnState.loginInfo.userId, False, True, False, False, True, False)
        If _qrTmp.Count = 0 Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText(25650))
            Exit Sub
        End If

        '获取用户最近使用的表单名称
        rcdFldLp = SessionContext.Esm.GetURecent(SessionContext.ConnState.loginInfo.userId, Enum_URecType.rcdUseFldLinkTo)

        '按条件链接时可以选择多个模板
        If cboLinkType.ItemData = Enum_LinkType.ltMixR Then
            bln = True
            '顺序连接当前的表单IDs
            For i = 0 To TmplGrid.RowCount - 1
                PubFunc.AppItemToList(TmplGrid.Text(i, TmplGridColumn.RtId), strFRes, ",", False)
            Next
        Else
            bln = False
        End If

        If CMControl.ShowForm_SelectTmpToFill(_qrTmp, rcdFldLp, strFRes, strTmpName, bln) = False Then Exit Sub
        '将选择的表单显示出来
        txtUrl.Text = strTmpName
        '将选择的表单填入表格
        AddFldLinkTos(strFRes, strTmpName)

        FRes = Split(strFRes, ",")
        tmpName = Split(txtUrl.Text, ",")
        '加入用户最近使用的表单名称
        For i = 0 To UBound(FRes)
            SessionContext.Esm.SaveURecent(SessionContext.ConnState.loginInfo.userId, Enum_URecType.rcdUseFldLinkTo, FRes(i), 10)
        Next

        ' Row 0 exists here because AddFldLinkTos has just ensured a row for every picked id;
        ' LinkParaGotFocus then reads QryOnly again for the current row.
        tmpId = TmplGrid.Text(0, TmplGridColumn.RtId)
        _qryOnly = _qrTmp.Item(tmpId).QryOnly
        LinkParaGotFocus()
ExitSub:
        Exit Sub
ErrH:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume ExitSub
    End Sub

    ''' <summary>
    ''' Makes TmplGrid hold exactly the templates in the comma list strId: rows still chosen keep
    ''' their settings, new ones are added and the first added is selected. strText must list the
    ''' names in the same order and count as strId.
    ''' </summary>
    Private Sub AddFldLinkTos(ByVal strId As String, ByVal strText As String)
        Dim FRes() As String, tmpName() As String
        Dim iMax As Integer, fRow As Integer
        ' Rows move below, so the row edited until now takes its settings now and none is held.
        SaveLastTmp()
        _currEditRowIndex = -1
        '删除不属于选择内容的项
        For i As Integer = TmplGrid.RowCount - 1 To 0 Step -1
            ' Ids are wrapped in commas so only whole items match, e.g. row id 12 is not kept by
            ' the list '112,5'. The loop runs backwards so that removing a row does not shift the
            ' rows still to be checked.
            If InStr(1, "," & strId & ",", "," & TmplGrid.Text(i, 1) & ",") <= 0 Then TmplGrid.Rows.RemoveAt(i)
        Next i

        FRes = Split(strId, ",")
        tmpName = Split(strText, ",")

        iMax = -1
        For n As Integer = 0 To UBound(FRes)
            fRow = TmplGrid.FindRow(TmplGridColumn.RtId, FRes(n), 0)
            If fRow = -1 Then
                ' 表格中没有的才加上
                TmplGrid.RowCount = TmplGrid.RowCount + 1
                fRow = TmplGrid.RowCount - 1
                ' New rows start with no condition, parameters, mode or ignore flag and with '1'
                ' in DefaultOp; CheckAuth and CloseOriCase stay empty.
                TmplGrid.SetRow(fRow, New Object() {FRes(n), tmpName(n), "", "", "", "", "1"})
                If iMax = -1 Then
                    iMax = fRow
                End If
            End If
        Next
        ' The selection moves only when something was added; if every pick was already present,
        ' the current row stays.
        If iMax > -1 Then TmplGrid.SelectedRow(iMax)

    End Sub

    ''' <summary>
    ''' Builds the field lists of target template rtId and fits the open-mode choices to them.
    ''' allDict gets every field of its tables; editDict gets only fields of tables marked Created,
    ''' and none while _qryOnly is set. Without editable fields only mode 2 is offered. _dictRelated
    ''' then becomes allDict in mode 2 and editDict otherwise, and grdPara rows whose column 3 is
    ''' not a key in it lose columns 3 and 5. An empty rtId just clears _dictRelated.
    ''' </summary>
    Private Sub LoadFldSet(ByVal rtId As String)
        Dim allDict As Dictionary(Of String, String), editDict As Dictionary(Of String, String)
        Dim i As Integer, fldNom As Integer
        Dim filter As CESType_FilterRtTable
        Dim tblRepo As ESRtTableRepo
        Dim oneTmp As ESRtTable
        Dim tmpList As ESRtTables = New ESRtTables
        tblRepo = New ESRtTableRepo
        editDict = New Dictionary(Of String, String)
        allDict = New Dictionary(Of String, String)
        filter = New CESType_FilterRtTable
        Dim dtName As String
        If rtId <> "" Then
            tblRepo.Connect(SessionContext.ConnState, "", "")
            filter.Style = CESEnum_TabStyle.simple
            filter.RtId = rtId
            tmpList = tblRepo.GetAll(filter, True, False, False)
            If tmpList Is Nothing Then Err.Raise(tblRepo.ErrNumber, , tblRepo.ErrDescription)
            For Each oneTmp In tmpList
                fldNom = oneTmp.Fields.Count
                dtName = oneTmp.Name
                For i = 0 To fldNom - 1
                    If Not _qryOnly And oneTmp.Created Then
                        ' Dictionary.Add throws on a repeated key, so a field id that appears
                        ' twice across the returned tables stops the load.
                        editDict.Add(CStr(oneTmp.Fields.Item(i).Id), dtName & "." & oneTmp.Fields.Item(i).Name)
                    End If
                    allDict.Add(CStr(oneTmp.Fields.Item(i).Id), dtName & "." & oneTmp.Fields.Item(i).Name)
                Next
            Next

            ' Both branches end at index 0, so after a template switch the mode starts at the
            ' first choice until LinkParaGotFocus restores the row's saved mode.
            If editDict.Count = 0 Then
                OpenTypeCombo.Clear()
                OpenTypeCombo.AddItem(2, DpiScaler.LocalizeText(25669), True)
                OpenTypeCombo.SelectedIndex = 0
            Else
                OpenTypeCombo.Clear()
                LoadCboOpenType()
                OpenTypeCombo.SelectedIndex = 0
            End If

            _dictRelated.Clear()
            If OpenTypeCombo.ItemData = 2 Then
                _dictRelated = allDict
            Else
                _dictRelated = editDict
            End If

            If grdPara.RowCount > 0 Then
                For i = 0 To grdPara.RowCount - 1
                    If Not _dictRelated.ContainsKey(grdPara.Text(i, 3)) Then
                        grdPara.Text(i, 3) = ""
                        grdPara.Text(i, 5) = ""
                    End If
                Next
            End If
        Else
            _dictRelated.Clear()
        End If
    End Sub
#End Region

#Region "载入数据"
    ' 初始化本窗体中的数字字典
    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' _targetTmp must already be set, as ShowFor does before showing the form. Fields go into
        ' _fldDictionary, then the link types are listed, the template grid is built and the saved
        ' link is loaded; an error is reported and the form stays open.
        Dim i As Integer, fldNom As Integer
        Dim tblRepo As ESRtTableRepo
        Dim singeTmp As ESRtTable
        Dim tmpList As ESRtTables = New ESRtTables
        singeTmp = New ESRtTable
        tblRepo = New ESRtTableRepo
        On Error GoTo ErrH
        tblRepo.Connect(SessionContext.ConnState, "", "")
        tmpList = tblRepo.GetAll(_targetTmp.RtId, True, False, False, False)
        If tmpList Is Nothing Then Err.Raise(tblRepo.ErrNumber, , tblRepo.ErrDescription)
        Dim dtName As String
        For Each singeTmp In tmpList
            fldNom = singeTmp.Fields.Count
            dtName = singeTmp.Name
            ' Only the edited template's own table (matched by Id) and its detail tables supply
            ' source fields; other tables in the list are skipped.
            If singeTmp.Style = CESEnum_TabStyle.DtlTable Or singeTmp.Id = _targetTmp.Id Then
                For i = 0 To fldNom - 1
                    ' 获取本表和明细表的字段
                    _fldDictionary.Add(CStr(singeTmp.Fields.Item(i).Id), dtName & "." & singeTmp.Fields.Item(i).Name)
                Next
            End If
        Next

        With cboLinkType
            .Items.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R25659", "链接到固定模板"), Enum_LinkType.ltR))
            .Items.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R25660", "链接到外部Url"), Enum_LinkType.ltUrl))
            .Items.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R29445", "按条件链接到模板"), Enum_LinkType.ltMixR))
            .Items.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R29451", "链接到网络硬盘"), Enum_LinkType.ltNetHd))
        End With

        ' 清空表格
        ClearTmpGrid()

        ' The open-mode list is filled before LoadFldLink, whose row loading selects a mode by
        ' ItemData.
        LoadCboOpenType()

        LoadFldLink()
        Exit Sub
ErrH:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ' 加载字段已有的链接设置
    Private Sub LoadFldLink()
        ' Shows the field's saved link, and a field with no link starts as a fixed-template link.
        ' For URL and disk links the first stored link supplies the address and the 'name=fromId'
        ' parameters. For template links every stored link becomes a TmplGrid row, txtUrl lists
        ' their names, and the current row is loaded into the editors.
        Dim i As Integer
        Dim linkType As Enum_LinkType
        Dim oneLink As ESRtFldLink
        Dim links As ESRtFldLinks
        Dim strUrl As String = ""
        If _targetFld IsNot Nothing Then
            linkType = _targetFld.LinkType
            links = _targetFld.FldLinks
        Else
            linkType = _aTtchFld.LinkType
            links = _aTtchFld.FldLinks
        End If

        If linkType = Enum_LinkType.ltNone Then
            cboLinkType.ItemData = Enum_LinkType.ltR
            Exit Sub
        End If

        ' The type is set first and txtUrl last: cboLinkType_SelectedIndexChanged, which runs when
        ' the selection changes, empties TmplGrid, grdPara's rows and txtUrl.
        cboLinkType.ItemData = linkType
        Dim linkPara As String
        If linkType = Enum_LinkType.ltUrl Then
            ' Stored {fieldId} variables are shown as {table.field}; the empty rtId tells
            ' GetFldLinkTos to read 'name=fromId' items.
            strUrl = LinkVariableFromWebFormat(links.Item(0).LinkToUrl)
            linkPara = links.Item(0).LinkPara
            GetFldLinkTos(linkPara, "")
        ElseIf linkType = Enum_LinkType.ltNetHd Then
            strUrl = links.Item(0).LinkToUrl
            linkPara = links.Item(0).LinkPara
            GetFldLinkTos(linkPara, "")
        ElseIf linkType = Enum_LinkType.ltR Or linkType = Enum_LinkType.ltMixR Then
            TmplGrid.RowCount = links.Count
            For i = 1 To links.Count
                oneLink = links.Item(i - 1)
                ' Every loaded row gets '1' in DefaultOp, and the flags are stored as '1' or '0',
                ' the form the save loop compares against.
                TmplGrid.SetRow(i - 1, New Object() {oneLink.LinkRtId, oneLink.LinkRtName, oneLink.OpCond, oneLink.LinkPara, CStr(oneLink.LinkEditMode), IIf(oneLink.LinkIgnoreFill, "1", "0"), "1", IIf(oneLink.CheckAuth, "1", "0"), IIf(oneLink.CloseOriCase, "1", "0")})
                ' Column 2 is RtName, so two targets named A and B give 'A,B', the same comma list
                ' the picker writes into txtUrl.
                strUrl = strUrl & IIf(strUrl = "", TmplGrid.Text(i - 1, 2), "," & TmplGrid.Text(i - 1, 2))
            Next
            If TmplGrid.RowCount > 0 Then
                LinkParaGotFocus()
            End If
        End If
        txtUrl.Text = strUrl
    End Sub

    ' 清空Tmp表格
    Private Sub ClearTmpGrid()

        ' Rebuilds TmplGrid's columns in TmplGridColumn order; the zero-width columns only hold
        ' data for the row and are never shown.
        With TmplGrid
            .RowCount = 0
            .ClearCols()
            .AddCol("", 0, , , DataGridViewContentAlignment.MiddleCenter)
            .AddCol(DpiScaler.LocalizeText(29420), 250, , , DataGridViewContentAlignment.MiddleCenter)
            .AddCol(DpiScaler.LocalizeText(29421), 250, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.CbEdit, ControlLibrary.MyGrid.CESEnum_GridColDataType.str, DataGridViewContentAlignment.MiddleCenter)
            .AddCol("linkPara", 0, , , DataGridViewContentAlignment.MiddleCenter)
            .AddCol("editMode", 0, , , DataGridViewContentAlignment.MiddleCenter)
            .AddCol("ignoreFill", 0, , , DataGridViewContentAlignment.MiddleCenter)
            .AddCol("defaultOp", 0, , , DataGridViewContentAlignment.MiddleCenter)
            .AddCol("CheckAuth", 0, , , DataGridViewContentAlignment.MiddleCenter)
            .AddCol("CloseOriCase", 0, , , DataGridViewContentAlignment.MiddleCenter)
        End With
    End Sub
#End Region

#Region "外部调用接口"
    ' 参数一：目标模板
    ' 参数二：目标字段ID
    Public Function ShowFor(ByVal rt As ESRtTable, ByVal fldId As Integer) As System.Windows.Forms.DialogResult
        ' fldId is looked up among rt's structured fields first and then among its attached
        ' fields, and the form runs modally. OK comes only from a successful save in cmdOk_Click,
        ' and Cancel from cmdCancel_Click.
        Dim result As System.Windows.Forms.DialogResult
        ' 初始化窗体的属性
        _targetTmp = rt
        If rt.Fields.ContainsId(fldId) Then
            _targetFld = rt.Fields.ItemById(fldId)
        Else
            _aTtchFld = rt.AttchFields.Find(Function(f) f.Id = fldId)
        End If
        ' 模态显示本窗体
        result = Me.ShowDialog()

        Return result
    End Function
#End Region

    ''' <summary>
    ''' Ticking Match or Fill rewrites the current target's parameter string at once, so the flags
    ''' reach TmplGrid even before any other save point runs.
    ''' </summary>
    Private Sub grdPara_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdPara.CellValueChanged
        If e.ColumnIndex = grdPara.ColumnIndex(6) Or e.ColumnIndex = grdPara.ColumnIndex(7) Then
            If TmplGrid.CurrentRow Is Nothing Then Exit Sub
            TmplGrid.Text(TmplGrid.CurrentRowIndex, 4) = GetOpCond(cboLinkType.ItemData)
        End If
    End Sub

#Region "Tmp"
    ''' <summary>
    ''' Lists open modes 0 to 4 by code. Code 2 is the only one kept when a target has no editable
    ''' fields, and code 3 is the one that shows the Match and Fill columns and enables the
    ''' ignore-fill option.
    ''' </summary>
    Private Sub LoadCboOpenType()
        OpenTypeCombo.AddItem(0, DpiScaler.LocalizeText(25667), True)
        OpenTypeCombo.AddItem(1, DpiScaler.LocalizeText(25668), True)
        OpenTypeCombo.AddItem(2, DpiScaler.LocalizeText(25669), True)
        OpenTypeCombo.AddItem(3, DpiScaler.LocalizeText(25670), True)
        OpenTypeCombo.AddItem(4, DpiScaler.LocalizeText(25692, "有则查看，无则新建"), True)
        OpenTypeCombo.SelectedIndex = 0
    End Sub

    ' 根据链接行为切换匹配和填充列
    Private Sub cboOpenType_SelectedIndexChanged()
        ' URL and disk layouts have no Match and Fill columns, so there is nothing to switch.
        Dim iLinkType As Enum_LinkType = cboLinkType.ItemData
        If iLinkType = Enum_LinkType.ltUrl Then Exit Sub
        If iLinkType = Enum_LinkType.ltNetHd Then Exit Sub

        Dim matchCol As DataGridViewCheckBoxColumn, hideCol As DataGridViewCheckBoxColumn
        With grdPara
            ' The Match and Fill columns are recreated either way, which drops their cell values;
            ' LinkParaGotFocus therefore sets the mode before GetFldLinkTos fills the rows. Column
            ' 7 is removed before 6 so that the second index is still valid.
            If OpenTypeCombo.ItemData = 3 Then
                If grdPara.ColumnCount = 0 Then Exit Sub
                matchCol = New DataGridViewCheckBoxColumn
                matchCol.HeaderText = .Columns(6).HeaderText
                matchCol.Width = 80
                .Columns.RemoveAt(grdPara.ColumnIndex(7))
                .Columns.RemoveAt(grdPara.ColumnIndex(6))
                .AddCol(DpiScaler.LocalizeText("R25665", "匹配"), 60, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.checkBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.str, DataGridViewContentAlignment.MiddleCenter)
                .AddCol(DpiScaler.LocalizeText("R25666", "填充"), 60, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.checkBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.str, DataGridViewContentAlignment.MiddleCenter)
            Else
                If grdPara.ColumnCount = 0 Then Exit Sub
                hideCol = New DataGridViewCheckBoxColumn
                hideCol.HeaderText = .Columns(6).HeaderText
                hideCol.Visible = False
                .Columns.RemoveAt(grdPara.ColumnIndex(7))
                .Columns.RemoveAt(grdPara.ColumnIndex(6))
                .AddCol(DpiScaler.LocalizeText("R25665", "匹配"), 0, , , DataGridViewContentAlignment.MiddleCenter)
                .AddCol(DpiScaler.LocalizeText("R25666", "填充"), 0, , , DataGridViewContentAlignment.MiddleCenter)
            End If
        End With

        chkIgnoreFill.Enabled = OpenTypeCombo.ItemData = 3
        CheckAuthCheck.Enabled = OpenTypeCombo.ItemData <> CESEnum_linkOpenType.OpenNewCase
        ' Clearing CheckAuth here also writes 0 into column 8 of the current TmplGrid row through
        ' CheckAuthChanged, which is why LinkParaGotFocus reads that column before changing the
        ' mode.
        CheckAuthCheck.Checked = False
        chkCloseOriCase.Enabled = OpenTypeCombo.ItemData <> CESEnum_linkOpenType.NoAuto
    End Sub
#End Region

#Region "添加链接"
    ''' <summary>
    ''' Loads the settings of TmplGrid's current row into grdPara, the open mode and the three
    ''' option boxes, and then marks that row as the edited one. Errors are reported rather than
    ''' raised.
    ''' </summary>
    Private Sub LinkParaGotFocus()
        On Error GoTo ErrH
        If TmplGrid.RowCount = 0 Then Exit Sub
        ' Write the controls back into the row edited until now before they are reloaded for the
        ' new selection. At this point _currEditRowIndex still points at the old row (-1 after
        ' the rows were emptied or picked anew).
        SaveLastTmp()
        grdPara.RowCount = 0

        Dim checkAuth As String
        Dim closeOriCase As String
        Dim strf As String
        Dim ignoreFlag As String
        Dim strOperate As String
        Dim rtid As String = TmplGrid.Text(TmplGrid.CurrentRowIndex, 1)
        If rtid <> "" AndAlso Not _qrTmp Is Nothing Then
            _qryOnly = _qrTmp.Item(rtid).QryOnly
        End If

        ' The row's values are copied out before any control changes, because resetting the mode
        ' and option boxes below fires handlers that write into this same row's columns 6 and 8.
        strf = TmplGrid.Text(TmplGrid.CurrentRowIndex, 5)
        strOperate = TmplGrid.Text(TmplGrid.CurrentRowIndex, 4)
        ignoreFlag = TmplGrid.Text(TmplGrid.CurrentRowIndex, 6)
        checkAuth = TmplGrid.Text(TmplGrid.CurrentRowIndex, 8)
        closeOriCase = TmplGrid.Text(TmplGrid.CurrentRowIndex, 9)
        ' A blank first row is added before LoadFldSet; if the row has no parameters,
        ' GetFldLinkTos returns at once and this row stays as the one to fill in.
        cmdNewRow_Click(cmdNewRow, New System.EventArgs)
        LoadFldSet(TmplGrid.Text(TmplGrid.CurrentRowIndex, 1))

        '加载填写方式
        Me.OpenTypeCombo.ItemData = IIf(strf = "", CStr(0), TmplGrid.Text(TmplGrid.CurrentRowIndex, 5))
        ' The mode was set just before, so the Match and Fill columns already exist when their
        ' checks are written; a blank mode loads as 0.
        GetFldLinkTos(strOperate, rtid)

        '加载其他选项
        Me.chkIgnoreFill.Checked = ignoreFlag = "1"
        Me.CheckAuthCheck.Checked = checkAuth = "1"
        Me.chkCloseOriCase.Checked = closeOriCase = "1"
        ' Set last, so the SaveLastTmp at the start of the next load writes back into this row.
        _currEditRowIndex = TmplGrid.CurrentRowIndex
        Exit Sub
ErrH:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' The inverse of LinkParaGotFocus for row _currEditRowIndex; callers run it before the
    ''' selection, the rows or the save change what that index refers to. Flags are written as 1 or
    ''' 0.
    ''' </summary>
    Private Sub SaveLastTmp()
        If _currEditRowIndex = -1 Then Exit Sub
        TmplGrid.Text(_currEditRowIndex, 5) = CType(Me.OpenTypeCombo.ItemData, Integer)
        TmplGrid.Text(_currEditRowIndex, 6) = IIf(Me.chkIgnoreFill.Checked, 1, 0)
        TmplGrid.Text(_currEditRowIndex, 4) = GetOpCond(cboLinkType.ItemData)
        TmplGrid.Text(_currEditRowIndex, 8) = IIf(Me.CheckAuthCheck.Checked, 1, 0)
        TmplGrid.Text(_currEditRowIndex, 9) = IIf(Me.chkCloseOriCase.Checked, 1, 0)
    End Sub

    ''' <summary>
    ''' Any click on the grid reloads the current row, and LinkParaGotFocus writes back the previous
    ''' row's edits first.
    ''' </summary>
    Private Sub grdTmp_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TmplGrid.MouseClick
        If TmplGrid.CurrentRow Is Nothing Then Exit Sub
        LinkParaGotFocus()
    End Sub

    '链接条件清空
    Private Sub grdTmp_ColClear(ByVal rowIndex As Integer, ByVal colIndex As Integer) Handles TmplGrid.popClear
        ' Clearing a cell also empties the row's DefaultOp (column 7), the same as grdTmp_popup
        ' does after an edit.
        TmplGrid.Text(rowIndex, colIndex) = ""
        TmplGrid.Text(rowIndex, 7) = ""
    End Sub

    ''' <summary>
    ''' Opens the expression editor on the clicked cell against the edited template; comparing str
    ''' with retStr detects whether the editor changed it, and only a changed value is written back,
    ''' which also clears DefaultOp.
    ''' </summary>
    Private Sub grdTmp_popup(ByVal sender As Object, ByVal e As ControlLibrary.BtnPopupEventArgs) Handles TmplGrid.popup
        On Error GoTo ErrH
        Dim str As String = TmplGrid.Text(e.RowIndex, e.ColumnIndex)
        Dim retStr As String = str
        Dim bln As Boolean = False
        RuleFormulaHelper.ShowExpressionEditor(str, bln, Enum_ExpDataType.[Object], Enum_esExpUseFor.FldLinkCond, Enum_ExpDataType.LcObj_FldLinkTo, "", _targetTmp.RtId, DpiScaler.LocalizeText(25688), False, 0, "", "")
        If retStr <> str Then
            TmplGrid.Text(e.RowIndex, e.ColumnIndex) = str
            TmplGrid.Text(e.RowIndex, 7) = ""
        End If
        Exit Sub
ErrH:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub
#End Region

#Region "保存到模板"
    Private Sub cboOpenTypeChanged(sender As Object, e As EventArgs) Handles OpenTypeCombo.SelectedIndexChanged
        cboOpenType_SelectedIndexChanged()
    End Sub

    ''' <summary>
    ''' Besides SaveLastTmp, the mode also reaches the current row when the combo loses focus.
    ''' </summary>
    Private Sub cboOpenTypeLostFoucus(sender As Object, e As EventArgs) Handles OpenTypeCombo.LostFocus
        If TmplGrid.CurrentRow Is Nothing Then Exit Sub
        TmplGrid.Text(TmplGrid.CurrentRowIndex, 5) = CType(Me.OpenTypeCombo.ItemData, Integer)
    End Sub

    ''' <summary>
    ''' The ignore flag is written to the current row on every change and again when the box loses
    ''' focus.
    ''' </summary>
    Private Sub chkIgnoreFillChanged(sender As Object, e As EventArgs) Handles chkIgnoreFill.CheckedChanged
        If TmplGrid.CurrentRow Is Nothing Then Exit Sub
        TmplGrid.Text(TmplGrid.CurrentRowIndex, 6) = IIf(Me.chkIgnoreFill.Checked, 1, 0)
    End Sub

    Private Sub chkIgnoreFillLostFoucus(sender As Object, e As EventArgs) Handles chkIgnoreFill.LostFocus
        If TmplGrid.CurrentRow Is Nothing Then Exit Sub
        TmplGrid.Text(TmplGrid.CurrentRowIndex, 6) = IIf(Me.chkIgnoreFill.Checked, 1, 0)
    End Sub

    ''' <summary>
    ''' Rebuilds grdPara from a stored parameter string; an empty string or '=' leaves grdPara as it
    ''' is. With rtId set, items are 'toId=fromId', plus ':match:fill' in mode 3, and the target
    ''' name comes from _dictRelated; without it, items are 'name=fromId' and the name is shown as
    ''' typed. Example: '101=7:1:0' with 101 known as 'T2.A' and 7 as 'T1.B' gives the row T1.B
    ''' --&gt; T2.A with Match ticked.
    ''' </summary>
    Private Sub GetFldLinkTos(ByVal opCond As String, Optional ByVal rtId As String = "")
        If Len(opCond) = 0 Then Exit Sub

        '防止出错
        If opCond = "=" Then Exit Sub

        Dim fldAr() As String
        Dim fldset() As String = Split(opCond, ",")
        Dim fldcart() As String
        Dim i As Integer, q As Integer
        Dim iMax As Integer = UBound(fldset)
        Dim Rt As String

        With grdPara
            .RowCount = 0
            For i = 0 To iMax
                cmdNewRow_Click(cmdNewRow, New System.EventArgs())
                If rtId <> "" Then
                    fldcart = Split(fldset(i), ":")
                    q = UBound(fldcart)

                    fldAr = Split(fldcart(0), "=")
                    .Text(i, 5) = fldAr(0)
                    ' A target id missing from _dictRelated leaves the row with its id in column 5
                    ' and no name shown. A source id missing from _fldDictionary leaves the source
                    ' cells as cmdNewRow_Click made them: the edited field on row 0, blank on
                    ' other rows.
                    If _dictRelated.ContainsKey(fldAr(0)) = False Then Continue For
                    .Value(i, ParaGridColumn.ToFldName) = _dictRelated.Item(fldAr(0))
                    If _fldDictionary.ContainsKey(fldAr(1)) = False Then Continue For
                    Rt = _fldDictionary.Item(fldAr(1))
                    ' Items without the ':match:fill' part leave both boxes untouched.
                    If q > 0 Then
                        .Text(i, 6) = IIf(fldcart(1) = 1, True, False)
                        .Text(i, 7) = IIf(fldcart(2) = 1, True, False)
                    End If
                Else
                    fldAr = Split(fldset(i), "=")
                    .Value(i, ParaGridColumn.ToFldName) = fldAr(0)
                    If _fldDictionary.ContainsKey(fldAr(1)) = False Then Continue For
                    Rt = _fldDictionary.Item(fldAr(1))
                End If

                ' Rt is read only after both lookups succeed, since each failure skips to the next
                ' item.
                .Value(i, ParaGridColumn.FromFldName) = Rt
                .Value(i, ParaGridColumn.FromFld) = fldAr(1)
            Next
        End With
    End Sub
#End Region

#Region "参数到字段的属性列响应"
    ''' <summary>
    ''' Column 1 picks the source from _fldDictionary, putting the name in column 1 and the id in
    ''' column 4; column 3 picks the target from _dictRelated into columns 3 and 5. A cancelled or
    ''' empty pick changes nothing.
    ''' </summary>
    Private Sub grdPara_popup(ByVal sender As Object, ByVal e As ControlLibrary.BtnPopupEventArgs) Handles grdPara.popup
        Dim frm As frmPub_ComboToGrid = New frmPub_ComboToGrid
        Dim strValue As String
        Dim strText As String = ""
        strValue = ""
        Dim key As String = ""
        If e.ColumnIndex = 1 Then
            If frm.ShowAndReturn(strText, strValue, _fldDictionary, key) = System.Windows.Forms.DialogResult.OK Then
                If String.IsNullOrEmpty(key) Then Exit Sub
                grdPara.Text(e.RowIndex, 1) = _fldDictionary(key)
                grdPara.Text(e.RowIndex, 4) = key
            End If
        ElseIf e.ColumnIndex = 3 Then
            If frm.ShowAndReturn(strText, strValue, _dictRelated, key) = System.Windows.Forms.DialogResult.OK Then
                If String.IsNullOrEmpty(key) Then Exit Sub
                grdPara.Text(e.RowIndex, 3) = _dictRelated(key)
                grdPara.Text(e.RowIndex, 5) = key
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears a picked field together with its hidden id, so GetOpCond, which needs both ids, drops
    ''' the row.
    ''' </summary>
    Private Sub grdPara_ColClear(ByVal rowIndex As Integer, ByVal colIndex As Integer) Handles grdPara.popClear
        If colIndex = 1 Then
            grdPara.Text(rowIndex, 1) = ""
            grdPara.Text(rowIndex, 4) = ""
        ElseIf colIndex = 3 Then
            grdPara.Text(rowIndex, 3) = ""
            grdPara.Text(rowIndex, 5) = ""
        End If
    End Sub

    ' 在Url中插入字段变量
    Private Sub btnAddPara_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddParaButton.Click
        ' Appends a field of the edited template to the URL as a {table.field} variable;
        ' cmdOk_Click turns it into {fieldId} when saving.
        Dim frm As frmPub_ComboToGrid = New frmPub_ComboToGrid
        Dim strValue As String
        Dim strText As String = ""
        strValue = ""
        Dim key As String = ""
        If frm.ShowAndReturn(strText, strValue, _fldDictionary, key) = System.Windows.Forms.DialogResult.OK Then
            If String.IsNullOrEmpty(key) Then Exit Sub
            txtUrl.Text &= "{" & _fldDictionary(key) & "}"
        End If
    End Sub

    ' 将Url中的{表名.字段名}转换为{字段ID}
    Private Function LinkVariableToWebFormat(ByVal url As String) As String
        ' Replaces each {table.field} with {fieldId} by looking the name up among the tables of
        ' the edited template, e.g. 'page?a={T1.B}', where B of T1 has id 7, gives 'page?a={7}'.
        ' Each { needs a later } and a table.field that FindFld resolves; a failure raises, and
        ' cmdOk_Click's handler reports it.
        If Not url.Contains("{") Then Return url
        Dim fldId As Integer
        Dim tblRepo As ESRtTableRepo = New ESRtTableRepo
        tblRepo.Connect(SessionContext.ConnState, "", "")
        Dim tmpList As ESRtTables = tblRepo.GetAll(_targetTmp.RtId, True, False, False, False)
        If tmpList Is Nothing Then Err.Raise(tblRepo.ErrNumber, , tblRepo.ErrDescription)
        Dim startPos As Integer = url.IndexOf("{")
        Do While startPos > -1
            Dim endPos As Integer = url.IndexOf("}", startPos)
            Dim varName As String = url.Substring(startPos, endPos - startPos + 1)
            varName = varName.Substring(1, varName.Length - 2)
            fldId = tmpList.FindFld(varName.Split("."c)(0), varName.Split("."c)(1)).Id
            ' The braces are kept, since the prefix ends with { and the rest starts at }. The next
            ' search begins one past this {, which is still at startPos after the text is
            ' shortened.
            url = url.Substring(0, startPos + 1) & fldId & url.Substring(endPos)
            startPos = url.IndexOf("{", startPos + 1)
        Loop
        Return url
    End Function

    ' 将Url中的{字段ID}转换为{表名.字段名}
    Private Function LinkVariableFromWebFormat(ByVal url As String) As String
        ' Inverse of LinkVariableToWebFormat, used for display; content that is not numeric, or an
        ' id not found, stays as written.
        If Not url.Contains("{") Then Return url
        Dim fld As ESRtField
        Dim tblRepo As ESRtTableRepo = New ESRtTableRepo
        tblRepo.Connect(SessionContext.ConnState, "", "")
        Dim tmpList As ESRtTables = tblRepo.GetAll(_targetTmp.RtId, True, False, False, False)
        If tmpList Is Nothing Then Err.Raise(tblRepo.ErrNumber, , tblRepo.ErrDescription)
        Dim startPos As Integer = url.IndexOf("{")
        Do While startPos > -1
            Dim endPos As Integer = url.IndexOf("}", startPos)
            Dim varName As String = url.Substring(startPos, endPos - startPos + 1)
            varName = varName.Substring(1, varName.Length - 2)
            If IsNumeric(varName) Then
                fld = tmpList.FindFld(CInt(varName))
                If fld IsNot Nothing Then
                    url = url.Substring(0, startPos + 1) & String.Format("{0}.{1}", fld.DtName, fld.Name) & url.Substring(endPos)
                End If
            End If
            startPos = url.IndexOf("{", startPos + 1)
        Loop
        Return url
    End Function
#End Region

    ''' <summary>
    ''' Resets the dialog for the chosen link type. The address box, the template picker and the
    ''' labels follow the type; the address, mode and ignore flag are cleared; every target row is
    ''' dropped, so switching types discards unsaved settings. grdPara is rebuilt for the type and
    ''' the controls are laid out again. Fixed-template links keep their target row in TmplGrid
    ''' although the grid is hidden.
    ''' </summary>
    Private Sub cboLinkType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLinkType.SelectedIndexChanged
        Dim iLinkType As Enum_LinkType
        iLinkType = cboLinkType.ItemData
        txtUrl.Enabled = iLinkType = Enum_LinkType.ltUrl
        cmdSelTmp.Visible = iLinkType = Enum_LinkType.ltR Or iLinkType = Enum_LinkType.ltMixR
        lblTmp.Text = DpiScaler.LocalizeText("R" & CStr(IIf(iLinkType = Enum_LinkType.ltUrl, 25633, 25639)))
        lblPara.Text = DpiScaler.LocalizeText("R" & CStr(IIf(iLinkType = Enum_LinkType.ltUrl, 25634, 25641)))

        txtUrl.Text = ""
        OpenTypeCombo.SelectedIndex = 0
        chkIgnoreFill.Checked = False

        '切换链接类型后清空模板表格
        TmplGrid.RowCount = 0
        ' No row remains, so SaveLastTmp must not write to the old index.
        _currEditRowIndex = -1
        _dictRelated.Clear()

        '需要重新调整格式
        SetGrdParaLayout(iLinkType)
        '切换按钮和grdpara的显示状态
        If iLinkType = Enum_LinkType.ltMixR Then
            ' Heights are measured from ActionLabel: conditional links stack grdPara below the
            ' visible TmplGrid, while the other types put it where TmplGrid would be.
            lblPara.Top = TmplGrid.Top + TmplGrid.Height + 10
            grdPara.Top = lblPara.Top + lblPara.Height
            grdPara.Height = ActionLabel.Top - grdPara.Top - 8
            cmdNewRow.Top = grdPara.Top
            cmdDelRow.Top = cmdNewRow.Top + cmdNewRow.Height + 5
            TmplGrid.Visible = True
            AddParaButton.Visible = False
        ElseIf iLinkType = Enum_LinkType.ltR Then
            lblPara.Top = TmplGrid.Top
            grdPara.Top = lblPara.Top + lblPara.Height
            grdPara.Height = ActionLabel.Top - grdPara.Top - 10
            cmdNewRow.Top = grdPara.Top
            cmdDelRow.Top = cmdNewRow.Top + cmdNewRow.Height + 5
            TmplGrid.Visible = False
            AddParaButton.Visible = False
        ElseIf iLinkType = Enum_LinkType.ltUrl Then
            lblPara.Top = TmplGrid.Top
            grdPara.Top = lblPara.Top + lblPara.Height
            grdPara.Height = ActionLabel.Top - grdPara.Top + ActionLabel.Height + 10
            cmdNewRow.Top = grdPara.Top
            cmdDelRow.Top = cmdNewRow.Top + cmdNewRow.Height + 5
            TmplGrid.Visible = False
            CheckAuthCheck.Enabled = False
            AddParaButton.Visible = True
            chkCloseOriCase.Enabled = False
        ElseIf iLinkType = Enum_LinkType.ltNetHd Then
            lblTmp.Text = DpiScaler.LocalizeText("R29452", "网络硬盘地址")
            lblPara.Text = DpiScaler.LocalizeText("R29453", "用本模板字段内容作为网络硬盘的部分地址：")
            txtUrl.Enabled = True

            lblPara.Top = TmplGrid.Top
            grdPara.Top = lblPara.Top + lblPara.Height
            grdPara.Height = ActionLabel.Top - grdPara.Top + ActionLabel.Height + 10
            cmdNewRow.Top = grdPara.Top
            cmdDelRow.Top = cmdNewRow.Top + cmdNewRow.Height + 5
            TmplGrid.Visible = False
            CheckAuthCheck.Enabled = False
            AddParaButton.Visible = False
            chkCloseOriCase.Enabled = False
        End If

    End Sub

    ' 先清空，再重载
    Private Sub SetGrdParaLayout(ByRef iLinkType As Enum_LinkType)
        ' Recreates grdPara's columns in ParaGridColumn order with one fresh row. The target
        ' column is a pick list for template links and a text box for URL and disk links, where
        ' the user types parameter names. Match and Fill exist only for template links and start
        ' at zero width; the closing call shows them as check boxes in mode 3.
        Dim s As String
        With grdPara
            ' 必须先清空列,再重新设置列
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R25655", "本报表字段"), 200, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.CbEdit, ControlLibrary.MyGrid.CESEnum_GridColDataType.str, DataGridViewContentAlignment.MiddleCenter)
            .AddCol("", 50, , , DataGridViewContentAlignment.MiddleCenter)
            ' 缺省是输入文本框
            s = IIf(iLinkType = Enum_LinkType.ltUrl, 25654, IIf(iLinkType = Enum_LinkType.ltNetHd, 29454, 25656))
            If cboLinkType.ItemData = Enum_LinkType.ltR Or cboLinkType.ItemData = Enum_LinkType.ltMixR Then
                .AddCol(DpiScaler.LocalizeText("R" & s), 200, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.CbEdit, ControlLibrary.MyGrid.CESEnum_GridColDataType.str, DataGridViewContentAlignment.MiddleCenter)
            Else
                .AddCol(DpiScaler.LocalizeText("R" & s), 200, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.textBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.str, DataGridViewContentAlignment.MiddleCenter)
            End If

            .AddCol("fromFld", 0, , , DataGridViewContentAlignment.MiddleCenter)
            .AddCol("toFld", 0, , , DataGridViewContentAlignment.MiddleCenter)
            If iLinkType <> Enum_LinkType.ltUrl AndAlso iLinkType <> Enum_LinkType.ltNetHd Then
                .AddCol(DpiScaler.LocalizeText("R25665", "匹配"), 0, , , DataGridViewContentAlignment.MiddleCenter)
                .AddCol(DpiScaler.LocalizeText("R25666", "填充"), 0, , , DataGridViewContentAlignment.MiddleCenter)
            End If

            .RowCount = 0
            cmdNewRow_Click(cmdNewRow, New System.EventArgs())
        End With

        cboOpenType_SelectedIndexChanged()

    End Sub

    ''' <summary>
    ''' Like the other option handlers, writes straight into the current TmplGrid row, so the row
    ''' changes even when code sets the box.
    ''' </summary>
    Private Sub CheckAuthChanged(sender As Object, e As EventArgs) Handles CheckAuthCheck.CheckedChanged
        If TmplGrid.CurrentRow Is Nothing Then Exit Sub
        TmplGrid.Text(TmplGrid.CurrentRowIndex, 8) = IIf(Me.CheckAuthCheck.Checked, 1, 0)
    End Sub

    Private Sub chkCheckAuth_EnabledChanged(sender As Object, e As EventArgs) Handles CheckAuthCheck.EnabledChanged
        ' A disabled option is always unchecked, so it is never saved as set. The form itself is
        ' disabled while a dialog it opens is shown, which leaves the options as they are.
        If CheckAuthCheck.Enabled = False AndAlso Me.Enabled Then
            CheckAuthCheck.Checked = False
        End If
    End Sub

    Private Sub chkIgnoreFill_EnabledChanged(sender As Object, e As EventArgs) Handles chkIgnoreFill.EnabledChanged
        ' Unchecking here fires chkIgnoreFillChanged, which writes 0 into column 6 of the current
        ' row.
        If chkIgnoreFill.Enabled = False AndAlso Me.Enabled Then
            chkIgnoreFill.Checked = False
        End If
    End Sub

    Private Sub chkCloseOriCase_EnabledChanged(sender As Object, e As EventArgs) Handles chkCloseOriCase.EnabledChanged
        ' Unchecking here fires chkCloseOriCase_CheckedChanged, which writes 0 into column 9 of
        ' the current row.
        If chkCloseOriCase.Enabled = False AndAlso Me.Enabled Then
            chkCloseOriCase.Checked = False
        End If
    End Sub

    Private Sub chkCloseOriCase_CheckedChanged(sender As Object, e As EventArgs) Handles chkCloseOriCase.CheckedChanged
        If TmplGrid.CurrentRow Is Nothing Then Exit Sub
        TmplGrid.Text(TmplGrid.CurrentRowIndex, 9) = IIf(Me.chkCloseOriCase.Checked, 1, 0)
    End Sub
End Class

End Namespace
