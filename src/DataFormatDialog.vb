' A modal dialog edits how a field's values are displayed and stores the result as an XML string
' in the DataFormat of the ESRtField handed to ShowEditor. On load, the Build methods fill the
' trees, combos and condition grid with choices, then Xml2UI parses the saved XML into those
' controls. On OK, cmdOk_Click checks any custom format text, UI2Xml turns the controls back into
' a root element with numeral, align, font, fill and optional cond children, and in RtFields mode
' the field is saved through the repository. The usefor and basetype values given to ShowEditor
' decide which tabs appear, whether the apply-to-standard-list box shows, and whether the
' condition value column offers a list. Option Compare Text makes the = string comparisons below,
' such as the duplicate checks on condition values, ignore case.
Option Compare Text

Imports System.Xml
Imports System.Text.RegularExpressions
Imports System.Globalization
Imports ControlLibrary
Imports ObtaTor

''' <summary>
''' Open it through ShowEditor, since sw_Load reads _rtFld.BaseType in BuildNumeral and BuildAlign
''' and raises an error if no field was given.
''' </summary>
Friend Class DataFormatDialog
    '数字格式
    Private _rtFld As ESRtField
    ''' <summary>
    ''' Used only in RtFields mode, where cmdOk_Click connects it and saves the field's format.
    ''' </summary>
    Private _rtFldRepo As New ESRtFieldRepo
    Private _DataFormatType As CellFormats.CellDataType                 '数据大分类
    Private _usefor As CESEnum_DataFormat_Usefor = 0  '用于0指数据格式，其它值用于其它场景
    ''' <summary>
    ''' A condition's position in this array is what the grid's condition column holds (0 to 7), and
    ''' the string is what goes into the saved "op" attribute. BuildGrdColumns attaches the
    ''' localized labels for 6 and 7 by position, so reordering would mislabel "like" and "not
    ''' like".
    ''' </summary>
    Private _op() As String = New String() {"=", "!=", ">", ">=", "<", "<=", "like", "not like"}
    Private _basetype As CESEnum_BaseType                 '字段类型（不包含子类型）
    ''' <summary>
    ''' Created only when the base type is EnumeResolve; otherwise it stays Nothing. It starts with
    ''' a blank entry, the input entry and two system variables, and grows with values found in
    ''' saved conditions or typed in.
    ''' </summary>
    Private _arrCboVal As ArrayList                     '供选择用的代码集合
    ''' <summary>
    ''' Captured only for column 2 in EnumeResolve mode, so grd_SelectedIndexChanged can reset or
    ''' move its selection.
    ''' </summary>
    Private _cboEditControl As DataGridViewComboBoxEditingControl


    Public Sub New()
        '此调用是设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks, stores and optionally persists the format; if anything fails the dialog stays open
    ''' with no DialogResult set.
    ''' </summary>
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        On Error GoTo label_Error

        '保存
        Dim objArr As New CellCustomStyle
        Dim args As New Hashtable
        Dim errMsg As String = ""
        ' Custom text is checked only when present; AnalysisFormat reports a problem through
        ' errMsg, and the user stays in the dialog to correct it.
        If Not String.IsNullOrEmpty(CustomText.Text.Trim) Then
            objArr.AnalysisFormat(CustomText.Text.Trim, args, errMsg)
            If Not String.IsNullOrEmpty(errMsg) Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText(60828, "无法使用输入的数字格式。"))
                Exit Sub
            End If
        End If

        ' The XML is written to the field object in every mode; the caller receives it through
        ' ShowEditor's ByRef argument.
        _rtFld.DataFormat = UI2Xml()
        _rtFld.DFApplyToStdList = ApplyStdCheck.Checked
        If Me._usefor = CESEnum_DataFormat_Usefor.RtFields Then
            ' A failed save is raised as an error so it reaches label_Error, which reports it and
            ' leaves the dialog open.
            _rtFldRepo.Connect(SessionContext.ConnState, "", "")
            If Not _rtFldRepo.SaveDataFormat(_rtFld) Then
                Err.Raise(_rtFldRepo.ErrNumber, , _rtFldRepo.ErrDescription)
            End If
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
        ' Without this exit the success path would fall into the error handler.
        Exit Sub
label_Error:
        ErrorControl.EchoError(Err.Number, Err.Description, "save", True, 0)
    End Sub


    ''' <summary>
    ''' UI到xml的转换
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function UI2Xml() As String
        ' All four fixed children are always written, so Xml2UI finds them when it reloads XML
        ' this dialog produced.
        Dim oDoc As New XmlDocument
        Dim oRoot, nodeNumeral, nodeAlign, nodeFont, nodeFill As XmlElement

        oRoot = oDoc.CreateElement("root")
        oDoc.AppendChild(oRoot)

        nodeNumeral = oDoc.CreateElement("numeral")
        oRoot.AppendChild(nodeNumeral)

        nodeAlign = oDoc.CreateElement("align")
        oRoot.AppendChild(nodeAlign)

        nodeFont = oDoc.CreateElement("font")
        oRoot.AppendChild(nodeFont)

        nodeFill = oDoc.CreateElement("fill")
        oRoot.AppendChild(nodeFill)

        ' The chosen class is also kept in _DataFormatType, which ShowEditor hands back to the
        ' caller on OK.
        _DataFormatType = tvClass.GetKeyByNode()
        nodeNumeral.SetAttribute("class", tvClass.GetKeyByNode())
        nodeNumeral.SetAttribute("digits", DigitsUpDown.Value)
        ' Written as "1" or "0"; Xml2UI compares it with 1 to restore the check box.
        nodeNumeral.SetAttribute("thousand", IIf(ThousandCheck.Checked, 1, 0))
        nodeNumeral.SetAttribute("negative", tvNegative.GetKeyByNode())
        nodeNumeral.SetAttribute("dataType", tvDateTimeType.GetKeyByNode())
        nodeNumeral.SetAttribute("timeType", tvTimeType.GetKeyByNode())
        nodeNumeral.SetAttribute("customType", CustomText.Text.Trim)

        ' Stored one-based so Xml2UI subtracts one; for example MiddleRight at index 2 is saved as
        ' level 3.
        nodeAlign.SetAttribute("level", cboAlign.SelectedIndex + 1)

        nodeFont.SetAttribute("font", cboTxtFont.SelectedIndex + 1)
        ' ToArgb gives a signed integer; opaque black, for instance, is stored as -16777216.
        nodeFont.SetAttribute("color", TextColorCombo.BackColor.ToArgb)

        ' 0 means no background; Xml2UI reads 0 as an unchecked box.
        nodeFill.SetAttribute("bgcolor", IIf(BgColorCheck.Checked, BgColorCombo.BackColor.ToArgb, 0))

        ' The cond element is written only when conditions are switched on and the grid has rows;
        ' otherwise Xml2UI unchecks the condition box on reload.
        If ConditionCheck.Checked AndAlso grd.RowCount > 0 Then
            BuildCondition(oRoot)
        End If

        ' Only the root element's markup is returned, with no XML declaration.
        Return oRoot.OuterXml
    End Function

    Private Sub sw_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error GoTo label_Error

        ' Order matters: the controls must hold their choices before Xml2UI selects among them,
        ' and BuildGrdColumns creates _arrCboVal before Xml2UI merges saved values into it.
        BuildNumeral()
        BuildAlign()
        BuildFont()
        BuildGrdColumns()
        Xml2UI()

        ' Rule fields keep only the remaining tabs, such as font and fill.
        If Me._usefor = CESEnum_DataFormat_Usefor.RuleFields Then
            Me.MainTabs.TabPages.Remove(Me.NumeralTab)
            Me.MainTabs.TabPages.Remove(AlignTab)
            Me.MainTabs.TabPages.Remove(ConditionTab)
        End If

        Me.ApplyStdCheck.Visible = _usefor = CESEnum_DataFormat_Usefor.DataDict2 OrElse _usefor = CESEnum_DataFormat_Usefor.RtFields

        Exit Sub
label_Error:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' 记录、保存、编号查重中使用
    ''' </summary>
    ''' <param name="rtFld"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ShowEditor(ByRef rtFld As ESRtField, ByRef DataFormatType As CellFormats.CellDataType, Optional ByVal usefor As CESEnum_DataFormat_Usefor = CESEnum_DataFormat_Usefor.RtFields, Optional ByVal basetype As CESEnum_BaseType = CESEnum_BaseType.String) As DialogResult
        ' The fields are set before ShowDialog because the Load handler reads them.
        _rtFld = rtFld
        _usefor = usefor
        _basetype = basetype

        Dim r As DialogResult = ShowDialog()
        ' The ByRef outputs change only when the user confirmed with OK.
        If r = Windows.Forms.DialogResult.OK Then
            rtFld = _rtFld
            DataFormatType = _DataFormatType
        End If

        Return r
    End Function

    ''' <summary>
    ''' 显示xml
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Xml2UI()

        ' With no field, the defaults set by the Build methods stay in place.
        If _rtFld Is Nothing Then Exit Sub

        ApplyStdCheck.Checked = _rtFld.DFApplyToStdList

        ' An empty format also leaves the defaults, including the base-type alignment chosen in
        ' BuildAlign.
        If _rtFld.DataFormat = "" Then
            Exit Sub
        End If

        Dim oDoc As New XmlDocument
        ' With no resolver, the document does not fetch external resources while parsing.
        oDoc.XmlResolver = Nothing
        oDoc.LoadXml(_rtFld.DataFormat)
        Dim nodeNumeral As XmlElement
        Dim nodeAlign As XmlElement
        Dim nodeFont As XmlElement
        Dim nodeFill As XmlElement

        nodeNumeral = oDoc.SelectSingleNode("root/numeral")
        If Not nodeNumeral Is Nothing Then
            Dim cls As CellFormats.CellDataType, digits As Integer, thousand As Boolean, negative As CellFormats.NumberFormat, dataType As CellFormats.DateFormat, timeType As CellFormats.TimeFormat
            ' The attributes are converted implicitly to numbers; a non-numeric value raises a
            ' conversion error that sw_Load's handler reports.
            cls = nodeNumeral.GetAttribute("class")
            digits = nodeNumeral.GetAttribute("digits")
            ' VB converts the attribute text for the numeric comparison, so "1" gives True and "0"
            ' gives False.
            thousand = (nodeNumeral.GetAttribute("thousand") = 1)
            negative = nodeNumeral.GetAttribute("negative")
            dataType = nodeNumeral.GetAttribute("dataType")
            timeType = nodeNumeral.GetAttribute("timeType")

            ' Setting SelectedNode raises AfterSelect, which shows the matching panel and
            ' refreshes the sample.
            tvClass.SelectedNode = tvClass.GetNode(cls)
            DigitsUpDown.Value = digits
            ThousandCheck.Checked = thousand
            tvNegative.SelectedNode = tvNegative.GetNode(negative)
            tvDateTimeType.SelectedNode = tvDateTimeType.GetNode(dataType)
            tvTimeType.SelectedNode = tvTimeType.GetNode(timeType)

            CustomText.Text = nodeNumeral.GetAttribute("customType")


        End If

        nodeAlign = oDoc.SelectSingleNode("root/align")
        If Not nodeAlign Is Nothing Then
            Dim level As Integer
            level = nodeAlign.GetAttribute("level")

            ' Undoes the one-based level written by UI2Xml.
            cboAlign.SelectedIndex = level - 1
        End If

        nodeFont = oDoc.SelectSingleNode("root/font")
        If Not nodeFont Is Nothing Then
            Dim font, txtColor As Integer
            font = nodeFont.GetAttribute("font")
            txtColor = nodeFont.GetAttribute("color")

            cboTxtFont.SelectedIndex = font - 1
            TextColorCombo.BackColor = Color.FromArgb(txtColor)
        End If

        nodeFill = oDoc.SelectSingleNode("root/fill")
        If Not nodeFill Is Nothing Then
            Dim bgcolor As Integer
            bgcolor = nodeFill.GetAttribute("bgcolor")

            ' 0 is the "no background" marker from UI2Xml; -1 is ARGB 0xFFFFFFFF, opaque white,
            ' used so the disabled swatch still shows a colour.
            BgColorCheck.Checked = bgcolor <> 0
            If bgcolor = 0 Then bgcolor = -1
            BgColorCombo.BackColor = Color.FromArgb(bgcolor)
        End If

        Dim nodeCond As XmlElement = oDoc.SelectSingleNode("root/cond")
        ' No saved conditions: the box is cleared and the grid buttons follow it.
        If nodeCond Is Nothing Then
            ConditionCheck.Checked = False
            SetButtonsStatus()
        Else
            '将代码值条件数据合并，以便供选择时使用
            Dim en As XmlElement
            Dim nodeEn As XmlElement
            Dim idx As Integer

            ' For enumerated fields, any saved value not yet in the list is appended with the
            ' value as both text and item, so the drop-down can display it.
            If _basetype = CESEnum_BaseType.EnumeResolve Then

                For Each nodeEn In nodeCond.ChildNodes
                    idx = -1
                    For i = 0 To _arrCboVal.Count - 1
                        If _arrCboVal(i).Item = nodeEn.GetAttribute("val") Then
                            idx = i
                            Exit For
                        End If
                    Next
                    If idx = -1 Then
                        _arrCboVal.Add(New CboItem(nodeEn.GetAttribute("val"), nodeEn.GetAttribute("val")))
                    End If
                Next

                ' Rebinds column 2 of the grid to the merged list.
                If _arrCboVal.Count > 3 Then
                    grd.SetDropDown(2)
                    grd.SetDropDown(2, _arrCboVal)
                End If
            End If

            ConditionCheck.Checked = True
            Dim row As Integer = 0
            ' Replaces the single blank row from BuildGrdColumns with one row per saved item.
            grd.RowCount = nodeCond.ChildNodes.Count
            For Each en In nodeCond.ChildNodes
                ' Maps the saved operator back to its index; an unknown operator gives -1.
                Dim opIndex As Integer = Array.IndexOf(_op, en.GetAttribute("op"))
                ' Colour values are kept as text in the zero-width columns after each colour
                ' column, which BuildCondition reads; the colour columns themselves only show the
                ' colour as a cell background.
                grd.SetRow(row, opIndex, en.GetAttribute("val"), "", en.GetAttribute("color"), "", en.GetAttribute("bgcolor"), en.GetAttribute("row"))

                If Not String.IsNullOrEmpty(en.GetAttribute("color")) Then
                    grd.Rows(row).Cells(2).Style.BackColor = Color.FromArgb(Integer.Parse(en.GetAttribute("color")))
                    ' The selection colour is set too, so a selected row still shows the chosen
                    ' colour.
                    grd.Rows(row).Cells(2).Style.SelectionBackColor = grd.Rows(row).Cells(2).Style.BackColor
                End If

                If Not String.IsNullOrEmpty(en.GetAttribute("bgcolor")) Then
                    grd.Rows(row).Cells(4).Style.BackColor = Color.FromArgb(Integer.Parse(en.GetAttribute("bgcolor")))
                    grd.Rows(row).Cells(4).Style.SelectionBackColor = grd.Rows(row).Cells(4).Style.BackColor
                End If

                row = row + 1
            Next

            SetButtonsStatus()
        End If

    End Sub

    ''' <summary>
    ''' Fills the class, negative-number, date and time trees; the numbers given are the keys that
    ''' UI2Xml stores and that getsample and tvClass_AfterSelect read back through node names.
    ''' </summary>
    Private Sub BuildNumeral()
        With tvClass
            .AddNode(1, CellFormats.GetCellTypeText(CellFormats.CellDataType.Normal), "", "", "", False, False, False, Nothing, -1)
            ' Date, time and ENT fields are offered only the Normal class.
            If _rtFld.BaseType <> CESEnum_BaseType.[Date] AndAlso _rtFld.BaseType <> CESEnum_BaseType.Time AndAlso _
        _rtFld.BaseType <> CESEnum_BaseType.ENT Then
                .AddNode(2, CellFormats.GetCellTypeText(CellFormats.CellDataType.Numerial), "", "", "", False, False, False, Nothing, -1)
                .AddNode(3, CellFormats.GetCellTypeText(CellFormats.CellDataType.DateTime), "", "", "", False, False, False, Nothing, -1)
                .AddNode(4, CellFormats.GetCellTypeText(CellFormats.CellDataType.Time), "", "", "", False, False, False, Nothing, -1)
                .AddNode(5, CellFormats.GetCellTypeText(CellFormats.CellDataType.Custom), "", "", "", False, False, False, Nothing, -1)
            End If
            ' The first node is the default until Xml2UI selects a saved one.
            .SelectedNode = .Nodes(0)
        End With

        With tvNegative
            .AddNode(1, CellFormats.GetNumberFormatSample(CellFormats.NumberFormat.Format1), "", "", "", False, False, False, Nothing, -1)
            .AddNode(2, CellFormats.GetNumberFormatSample(CellFormats.NumberFormat.Format2), "", "", "", False, False, False, Nothing, -1)
            ' The last three negative-number styles are drawn in red.
            .AddNode(3, CellFormats.GetNumberFormatSample(CellFormats.NumberFormat.Format3), "", "", "", False, False, False, Color.Red, -1)
            .AddNode(4, CellFormats.GetNumberFormatSample(CellFormats.NumberFormat.Format4), "", "", "", False, False, False, Color.Red, -1)
            .AddNode(5, CellFormats.GetNumberFormatSample(CellFormats.NumberFormat.Format5), "", "", "", False, False, False, Color.Red, -1)

            .SelectedNode = .Nodes(0)
        End With

        With tvDateTimeType
            .AddNode(1, CellFormats.GetDateFormatSample(CellFormats.DateFormat.Format1), "", "", "", False, False, False, Nothing, -1)
            .AddNode(2, CellFormats.GetDateFormatSample(CellFormats.DateFormat.Format2), "", "", "", False, False, False, Nothing, -1)
            .AddNode(3, CellFormats.GetDateFormatSample(CellFormats.DateFormat.Format3), "", "", "", False, False, False, Nothing, -1)
            .AddNode(4, CellFormats.GetDateFormatSample(CellFormats.DateFormat.Format4), "", "", "", False, False, False, Nothing, -1)
            .AddNode(5, CellFormats.GetDateFormatSample(CellFormats.DateFormat.Format5), "", "", "", False, False, False, Nothing, -1)
            .AddNode(6, CellFormats.GetDateFormatSample(CellFormats.DateFormat.Format6), "", "", "", False, False, False, Nothing, -1)
            .AddNode(7, CellFormats.GetDateFormatSample(CellFormats.DateFormat.Format7), "", "", "", False, False, False, Nothing, -1)
            .AddNode(8, CellFormats.GetDateFormatSample(CellFormats.DateFormat.Format8), "", "", "", False, False, False, Nothing, -1)
            .AddNode(9, CellFormats.GetDateFormatSample(CellFormats.DateFormat.Format9), "", "", "", False, False, False, Nothing, -1)

            .SelectedNode = .Nodes(0)
        End With

        With tvTimeType
            .AddNode(1, CellFormats.GetTimeFormatSample(CellFormats.TimeFormat.Format1), "", "", "", False, False, False, Nothing, -1)
            .AddNode(2, CellFormats.GetTimeFormatSample(CellFormats.TimeFormat.Format2), "", "", "", False, False, False, Nothing, -1)
            .AddNode(3, CellFormats.GetTimeFormatSample(CellFormats.TimeFormat.Format3), "", "", "", False, False, False, Nothing, -1)
            .AddNode(4, CellFormats.GetTimeFormatSample(CellFormats.TimeFormat.Format4), "", "", "", False, False, False, Nothing, -1)
            .AddNode(5, CellFormats.GetTimeFormatSample(CellFormats.TimeFormat.Format5), "", "", "", False, False, False, Nothing, -1)
            .AddNode(6, CellFormats.GetTimeFormatSample(CellFormats.TimeFormat.Format6), "", "", "", False, False, False, Nothing, -1)
            .AddNode(7, CellFormats.GetTimeFormatSample(CellFormats.TimeFormat.Format7), "", "", "", False, False, False, Nothing, -1)
            .AddNode(8, CellFormats.GetTimeFormatSample(CellFormats.TimeFormat.Format8), "", "", "", False, False, False, Nothing, -1)

            .SelectedNode = .Nodes(0)
        End With
    End Sub

    Private Sub BuildAlign()
        With cboAlign.Items
            .Add(CellFormats.GetAlignmentText(CellFormats.CellAlignment.MiddleLeft))
            .Add(CellFormats.GetAlignmentText(CellFormats.CellAlignment.MiddleCenter))
            .Add(CellFormats.GetAlignmentText(CellFormats.CellAlignment.MiddleRight))

        End With

        ' Default alignment follows the base type: numbers right (index 2), dates and times
        ' centred, everything else left; Xml2UI overrides this when a format is saved.
        If _rtFld.BaseType = CESEnum_BaseType.Number Then
            cboAlign.SelectedIndex = 2
        ElseIf _rtFld.BaseType = CESEnum_BaseType.Date OrElse _rtFld.BaseType = CESEnum_BaseType.Time Then
            cboAlign.SelectedIndex = 1
        Else
            cboAlign.SelectedIndex = 0
        End If
    End Sub

    Private Sub BuildFont()
        With cboTxtFont.Items
            .Add(CellFormats.GetFontStyleText(CellFormats.FontStyle2.Normal))
            .Add(CellFormats.GetFontStyleText(CellFormats.FontStyle2.Italic))
            .Add(CellFormats.GetFontStyleText(CellFormats.FontStyle2.Bold))
            .Add(CellFormats.GetFontStyleText(CellFormats.FontStyle2.BoldAndItalic))
        End With

        cboTxtFont.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Turns each grid row into an item element under a new cond element.
    ''' </summary>
    Private Sub BuildCondition(ByVal nodeBase As XmlElement)
        Dim nodeCond As XmlElement = nodeBase.OwnerDocument.CreateElement("cond")

        For row = 0 To grd.RowCount - 1
            ' Rows with no condition chosen are skipped, so blank rows are never saved.
            If String.IsNullOrEmpty(grd.GetText(row, 1)) Then Continue For

            Dim nodeEn As XmlElement
            nodeEn = nodeBase.OwnerDocument.CreateElement("item")
            ' The grid holds the operator index as text; for example "3" becomes ">=".
            nodeEn.SetAttribute("op", _op(Integer.Parse(grd.GetText(row, 1))))
            nodeEn.SetAttribute("val", grd.GetText(row, 2))
            nodeEn.SetAttribute("color", grd.GetText(row, 4))
            nodeEn.SetAttribute("bgcolor", grd.GetText(row, 6))
            ' The whole-row check box is saved as "true" or "false".
            nodeEn.SetAttribute("row", grd.CheckedCell(row, 7).ToString.ToLower)

            nodeCond.AppendChild(nodeEn)

        Next

        nodeBase.AppendChild(nodeCond)
    End Sub

    ''' <summary>
    ''' Drops alpha and formats each channel as two hex digits; Color.FromArgb(255, 128, 0) gives
    ''' "#FF8000".
    ''' </summary>
    Private Function RGB2Hex(ByVal colorRGB As Color) As String

        Return _
            "#" + colorRGB.R.ToString("X2") + colorRGB.G.ToString("X2") +
            colorRGB.B.ToString("X2")
    End Function

    ''' <summary>
    ''' Takes the six characters after the first '#' as red, green and blue and returns the opaque
    ''' ARGB value as text, so "#FF8000" yields "-32768"; with no match it returns "", and non-hex
    ''' characters make Integer.Parse throw.
    ''' </summary>
    Private Function Hex2RGB(ByVal colorHex As String) As String
        Dim argb As Match = Regex.Match(colorHex, "#(?<r>.{2})(?<g>.{2})(?<b>.{2})")
        If argb.Success Then
            Dim intR As Integer = Integer.Parse(argb.Result("${r}"), NumberStyles.HexNumber)
            Dim intG As Integer = Integer.Parse(argb.Result("${g}"), NumberStyles.HexNumber)
            Dim intB As Integer = Integer.Parse(argb.Result("${b}"), NumberStyles.HexNumber)

            Dim thecolor As Color = System.Drawing.Color.FromArgb(intR, intG, intB)

            Return thecolor.ToArgb
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Every grid control follows the condition box; Delete also needs rows, Up needs the first
    ''' selected row below the top, and Down needs the last selected row above the bottom.
    ''' </summary>
    Private Sub SetButtonsStatus()
        grd.Enabled = ConditionCheck.Checked
        cmdAdd.Enabled = ConditionCheck.Checked
        cmdDel.Enabled = ConditionCheck.Checked AndAlso grd.RowCount > 0
        UpButton.Enabled = ConditionCheck.Checked AndAlso grd.FristSelectedRowIndex > 0
        DownButton.Enabled = ConditionCheck.Checked AndAlso grd.LastSelectedRowIndex < grd.RowCount - 1
    End Sub

    Private Sub BuildGrdColumns()
        Try
            With grd
                .ClearCols()

                ' Seven columns: condition, value, font colour, hidden font colour value,
                ' background colour, hidden background value, and whole row; the value column is a
                ' drop-down only for EnumeResolve fields.
                .AddCol(DpiScaler.LocalizeText("R60831", "条件"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.DropDown, ControlLibrary.MyGrid.CESEnum_GridColDataType.enumstring, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol("", 100, IIf(_basetype = CESEnum_BaseType.EnumeResolve, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.DropDown, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.TextBox), ControlLibrary.MyGrid.CESEnum_GridColDataType.enumstring, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol(DpiScaler.LocalizeText("R60832", "字体颜色"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Popup, ControlLibrary.MyGrid.CESEnum_GridColDataType.enumstring, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "color", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol("", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.TextBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.enumstring, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol(DpiScaler.LocalizeText("R60833", "背景颜色"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Popup, ControlLibrary.MyGrid.CESEnum_GridColDataType.enumstring, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "bgcolor", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol("", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.TextBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.enumstring, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol(DpiScaler.LocalizeText("R60834", "整行"), 60, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.CheckBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.enumstring, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                ' Starts with one empty row for the user to fill.
                .RowCount = 1
                .AutoSort = False
            End With

            Dim arr As New ArrayList
            ' The first six choices show the operator symbols themselves, the last two localized
            ' labels; every value is an index into _op.
            For i = 0 To 5
                arr.Add(New CboItem(_op(i), i))
            Next
            arr.Add(New CboItem(DpiScaler.LocalizeText("R60835", "包含"), 6))
            arr.Add(New CboItem(DpiScaler.LocalizeText("R60836", "不包含"), 7))
            grd.SetDropDown(1, arr)

            If _basetype = CESEnum_BaseType.EnumeResolve Then
                _arrCboVal = New ArrayList
                _arrCboVal.Add(New CboItem("", ""))
                _arrCboVal.Add(New CboItem(DpiScaler.LocalizeText("R60837", "输入..."), DpiScaler.LocalizeText("R60837", "输入...")))
                _arrCboVal.Add(New CboItem(DpiScaler.LocalizeText("R60840", "系统变量.当前日期"), cRuleBase.cst_SysVar_currentDate))
                _arrCboVal.Add(New CboItem(DpiScaler.LocalizeText("R60838", "系统变量.前天"), cRuleBase.cst_SysVar_BeforeYestoday))

                grd.SetDropDown(2, _arrCboVal)
            End If


            ' The columns are found by the keys "color" and "bgcolor" given when they were added.
            grd.Columns("color").MinimumWidth = 80
            grd.Columns("bgcolor").MinimumWidth = 80
            grd.SetColumnWidth(3, 80)
            grd.SetColumnWidth(5, 80)

            ' The popup handlers are attached here rather than with Handles, so this method should
            ' run once per dialog.
            AddHandler grd.popup, AddressOf grd_Popup
            AddHandler grd.popClear, AddressOf grd_PopupClear
        Catch ex As Exception
            ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        End Try
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        grd.Rows.Add()
        SetButtonsStatus()
    End Sub

    Private Sub cmdDel_Click(sender As Object, e As EventArgs) Handles cmdDel.Click
        ' With no current row there is nothing to delete.
        If grd.CurrentRowIndex = -1 Then Exit Sub
        grd.Rows.RemoveAt(grd.CurrentRowIndex)
        SetButtonsStatus()
    End Sub

    Private Sub chkCond_CheckedChanged(sender As Object, e As EventArgs) Handles ConditionCheck.CheckedChanged
        SetButtonsStatus()
    End Sub

    Private Sub cmdUp_Click(sender As Object, e As EventArgs) Handles UpButton.Click
        grd.UpRow(-1)
        SetButtonsStatus()
    End Sub

    Private Sub cmdDown_Click(sender As Object, e As EventArgs) Handles DownButton.Click
        grd.DownRow(-1)
        SetButtonsStatus()
    End Sub

    Private Sub grd_CurrentCellChanged(sender As Object, e As EventArgs) Handles grd.CurrentCellChanged
        SetButtonsStatus()
    End Sub

    Private Sub tvClass_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvClass.AfterSelect
        ' The node name is converted to the class enum; the date panel is shared by date and time,
        ' with only the matching tree visible.
        Dim cls As CellFormats.CellDataType = e.Node.Name

        NumeralPanel.Visible = cls = CellFormats.CellDataType.Numerial
        DatePanel.Visible = cls = CellFormats.CellDataType.DateTime OrElse cls = CellFormats.CellDataType.Time
        Me.CustomPanel.Visible = cls = CellFormats.CellDataType.Custom
        tvDateTimeType.Visible = cls = CellFormats.CellDataType.DateTime
        tvTimeType.Visible = cls = CellFormats.CellDataType.Time

        getsample()
    End Sub

    ''' <summary>
    ''' Refreshes the preview for the chosen class; Custom leaves the preview empty.
    ''' </summary>
    Private Sub getsample()
        If tvClass.SelectedNode Is Nothing Then Exit Sub

        Dim clr As System.Drawing.Color = Color.Black
        ' clr starts black and is applied again after FormatNumber, so any colour that call leaves
        ' in it is used for the sample.
        Me.SampleLabel.ForeColor = clr
        Dim s As String = ""
        Select Case tvClass.SelectedNode.Name
            Case CellFormats.CellDataType.Normal
                s = DpiScaler.LocalizeText("R60816", "与原内容保持一致")
            Case CellFormats.CellDataType.Numerial
                s = CellFormats.FormatNumber(tvNegative.SelectedNode.Name, ThousandCheck.Checked, DigitsUpDown.Value, clr)
                Me.SampleLabel.ForeColor = clr
            Case CellFormats.CellDataType.DateTime
                s = CellFormats.FormatDate(tvDateTimeType.SelectedNode.Name)
            Case CellFormats.CellDataType.Time
                s = CellFormats.FormatTime(tvTimeType.SelectedNode.Name)

        End Select

        Me.SampleLabel.Text = s


    End Sub

    Private Sub tvNegative_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvNegative.AfterSelect
        getsample()
    End Sub

    Private Sub chkThousand_CheckedChanged(sender As Object, e As EventArgs) Handles ThousandCheck.CheckedChanged
        getsample()
    End Sub

    Private Sub nudDigits_ValueChanged(sender As Object, e As EventArgs) Handles DigitsUpDown.ValueChanged
        getsample()
    End Sub

    Private Sub tvDateTimeType_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvDateTimeType.AfterSelect
        getsample()
    End Sub

    Private Sub tvTimeType_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvTimeType.AfterSelect
        getsample()
    End Sub


    Private Sub cboTxtColor_Click(sender As Object, e As EventArgs) Handles TextColorCombo.Click
        With Me.ColorPicker
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.TextColorCombo.BackColor = .Color
            End If
        End With

        Me.TextColorLabel.Focus()
    End Sub

    Private Sub cboBgColor_Click(sender As Object, e As EventArgs) Handles BgColorCombo.Click
        With Me.ColorPicker
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.BgColorCombo.BackColor = .Color
            End If
        End With

        Me.cmdOk.Focus()
    End Sub

    ''' <summary>
    ''' Picking a preset copies it into CustomText, which is the text cmdOk_Click checks and UI2Xml
    ''' stores.
    ''' </summary>
    Private Sub lstCustom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CustomList.SelectedIndexChanged
        If Me.CustomList.SelectedItem IsNot Nothing Then
            Me.CustomText.Text = Me.CustomList.SelectedItem.ToString
        End If
    End Sub

    Private Sub chkBGColor_CheckedChanged(sender As Object, e As EventArgs) Handles BgColorCheck.CheckedChanged
        Me.BgColorCombo.Enabled = Me.BgColorCheck.Checked
    End Sub

    Private Sub grd_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles grd.EditingControlShowing
        ' RealColumnIndex maps the displayed column to the grid's own column number used
        ' everywhere else.
        Dim c As Integer = grd.RealColumnIndex(grd.CurrentCell.ColumnIndex)
        If c = 2 Then
            If Me._basetype = CESEnum_BaseType.EnumeResolve Then
                _cboEditControl = e.Control
            End If
        End If
    End Sub

    ''' <summary>
    ''' Choosing the input entry in the value column asks for free text; cancelling goes back to the
    ''' blank entry at index 0.
    ''' </summary>
    Private Sub grd_SelectedIndexChanged(ByVal r As Integer, ByVal c As Integer, ByVal txt As Object, ByVal text As String) Handles grd.SelectedIndexChanged
        Dim col As Integer = grd.RealColumnIndex(grd.CurrentCell.ColumnIndex)
        If col = 2 Then
            If txt = DpiScaler.LocalizeText("R60837", "输入...") Then
                Dim v As String = ""
                Dim f As New FrmPubInput
                If f.ShowAndReturn("", DpiScaler.LocalizeText(61102, "输入"), v, "", False, False) <> Windows.Forms.DialogResult.OK Then
                    Me._cboEditControl.SelectedIndex = 0
                    Exit Sub
                End If

                ' A typed value already in the list is reused, otherwise appended with text and
                ' item equal; with the four starting entries, a new value lands at index 4.
                Dim idx As Integer = -1
                For i = 0 To _arrCboVal.Count - 1
                    If _arrCboVal(i).Text = v Then
                        idx = i
                        Exit For
                    End If
                Next

                If idx = -1 Then
                    idx = _arrCboVal.Count
                    _arrCboVal.Add(New CboItem(v, v))
                End If

                ' The column is rebound so the drop-down shows the new entry before the editor
                ' selects it.
                grd.SetDropDown(2)
                grd.SetDropDown(2, _arrCboVal)

                Me._cboEditControl.SelectedIndex = idx
            End If
        End If

    End Sub

    ''' <summary>
    ''' After a colour is picked, the cell is painted and its ARGB text goes into the hidden column
    ''' to the right, which BuildCondition saves as color or bgcolor.
    ''' </summary>
    Private Sub grd_Popup(ByVal sender As Object, ByVal e As BtnPopupEventArgs)
        With Me.ColorPicker
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                grd.CurrentCell.Style.BackColor = .Color
                grd.CurrentCell.Style.SelectionBackColor = .Color
                grd.Text(e.RowIndex, e.ColumnIndex + 1) = .Color.ToArgb.ToString

                grd.EditingControl.Controls(0).Controls(0).BackColor = .Color
            End If

        End With
    End Sub


    ''' <summary>
    ''' Clears the colour and its hidden value, so BuildCondition saves an empty attribute and
    ''' Xml2UI paints nothing; EndEdit then commits the change.
    ''' </summary>
    Private Sub grd_PopupClear(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer)
        grd.CurrentCell.Style.BackColor = Nothing
        grd.CurrentCell.Style.SelectionBackColor = Nothing
        grd.EditingControl.Controls(0).Controls(0).BackColor = Nothing
        grd.Text(RowIndex, ColumnIndex + 1) = ""

        grd.EndEdit(DataGridViewDataErrorContexts.LeaveControl)
    End Sub

End Class
