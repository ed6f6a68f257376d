' Edits a stored barcode definition. ShowAndReturn sets the record id and class. The Load handler
' connects the repository and either leaves the form blank for a new record or fills the controls
' through LoadToCtrl. The OK handler runs CheckValid, copies the controls back with SaveFromCtrl,
' and saves. Three grids stay aligned row by row: grd holds part names and hidden part ids,
' grdContent holds test values that makeContent joins into the encoder text, and
' grdContentOnPageDecoder receives the pieces of a decoded image split on the same separator. The
' helper in m_bh is shared by encoding, file saving and decoding, and ShowGrdResult and the
' extended-result button read what the last decode left in it.
Option Compare Text
Imports EsBarcode
Imports ControlLibrary
Imports ZXing
Imports ZXing.Client.Result

Namespace ObtaTor
''' <summary>
''' 二维码
''' </summary>
''' <remarks></remarks>
Public Class frmAdm_Std2dBarcode
#Region "私有变量"
    ''' <summary>
    ''' Record id to edit. A value of 0 means a new record, and in that case the Load handler stops
    ''' before reading from the repository.
    ''' </summary>
    Private id As Integer = 0
    ''' <summary>
    ''' 当前设置
    ''' </summary>
    ''' <remarks></remarks>
    Private m_curItem As New ESStd2dBarCode
    ''' <summary>
    ''' Connected in the Load handler. It loads the item by id, saves it on OK, and is passed to
    ''' ErrorControl.EchoError when either step fails.
    ''' </summary>
    Private m_repo As New ESStd2dBarCodeRepo
    ''' <summary>
    ''' Shared by encode, save-to-file and decode. ShowGrdResult and ButtonExtendedResult_Click read
    ''' its state back, so they reflect only the most recent Decode call.
    ''' </summary>
    Private m_bh As New EsBarcode.BarcodeHelper
    ''' <summary>
    ''' Set from ShowAndReturn and passed into the class selection dialog in
    ''' btnSelectStdClass_Click. It is written to ClassId in SaveFromCtrl.
    ''' </summary>
    Private nClassIdSelect As Integer
    Private m_classSelect As String
    ''' <summary>
    ''' Set once the class dialog reports that a new unit was created. It is handed back through
    ''' ShowAndReturn's addNew even when this form is cancelled.
    ''' </summary>
    Private bHasCreateNewUnit As Boolean = False
    ''' <summary>
    ''' Column numbers for grd. The Text accessor is used with 1-based column numbers throughout
    ''' this form, so the name is column 1 and the zero-width part id is column 2.
    ''' </summary>
    Private Enum PartColumns
        eName = 1
        ePartId = 2
    End Enum
    ''' <summary>
    ''' Column numbers for grdContent: the read-only meaning is column 1 and the editable test value
    ''' is column 2. makeContent reads column 2 directly.
    ''' </summary>
    Private Enum ContentColumns
        eName = 1
        eVal = 2
    End Enum
    ''' <summary>
    ''' Filled from the loaded item or from the file picker. SaveFromCtrl stores these only while
    ''' chkLogo is checked.
    ''' </summary>
    Private logoPath As String
    Private logoName As String
    ''' <summary>
    ''' LoadToCtrl parses the stored TextStyle into this document. SaveFromCtrl replaces it with a
    ''' fresh one before building the new style.
    ''' </summary>
    Private xdoc As New System.Xml.XmlDocument
#End Region

#Region "功能函数"

    ''' <summary>
    ''' 显示窗口
    ''' </summary>
    ''' <param name="id"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ShowAndReturn(Optional ByVal id As Integer = 0, Optional ByVal classId As Integer = 0, Optional ByRef addNew As Boolean = False, Optional ByRef name As String = "") As Boolean
        ' Only a non-zero argument replaces the field, so calling with the default keeps whatever
        ' id is already set.
        If id <> 0 Then
            Me.id = id
        End If

        nClassIdSelect = classId

        ' A non-zero class id is resolved to its full name through a separate repository
        ' connection so the class box can show it. A value of 0 leaves the class text blank.
        If nClassIdSelect <> 0 Then
            Dim cCMRepo As New ESStdClassRepo
            Dim Citem As New ESStdClassItem
            cCMRepo.Connect(SessionContext.ConnState, "", "")

            Citem = cCMRepo.GetOne(nClassIdSelect)
            m_classSelect = Citem.FullName
        Else
            m_classSelect = ""
        End If
        txtClass.Text = m_classSelect
        ' Blocks until the form closes. The Load handler runs inside this call, after txtClass has
        ' been filled.
        Me.ShowDialog()
        ' The name is reported back only on OK, and cmdOK_Click sets OK only after a successful
        ' save.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            name = m_curItem.Name
        End If
        addNew = bHasCreateNewUnit
        Return Me.DialogResult = Windows.Forms.DialogResult.OK
    End Function
    ''' <summary>
    ''' Fills the result type and text from the helper's last decode. The extended-result button is
    ''' shown only when the helper reports a found result.
    ''' </summary>
    Private Sub ShowGrdResult()
        Dim rFound As Boolean
        Dim txtResult As String = String.Empty
        Dim txtData As String = String.Empty
        rFound = False
        m_bh.GetResultFound(txtResult, txtData, rFound)
        txtCodeType.Text = txtResult
        txtDecoderContent.Text = txtData
        btnExtendedResult.Visible = rFound
    End Sub
    ''' <summary>
    ''' 选择生成和设置的grid的列结构
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadGrdColHead()
        ' grd gets an editable meaning column plus a zero-width, non-editable partId column, so
        ' ids travel with their rows without being seen. Each grid starts with one empty row, with
        ' part id 0 in grd.
        With grd
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("59520", "含义59520"), 230, MyGrid.CESEnum_GridColEditStyle.editable, MyGrid.CESEnum_GridColDataType.text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("partId", 0, MyGrid.CESEnum_GridColEditStyle.noEditable, MyGrid.CESEnum_GridColDataType.text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .RowCount = 1
            .SetRow(0, "", 0)

        End With
        ' The meaning column here is read-only and mirrored from grd by grd_CellEndEdit. Edits to
        ' the test value column rebuild the encoder content through grdContent_CellEndEdit.
        With grdContent
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("59520", "含义59520"), 120, MyGrid.CESEnum_GridColEditStyle.noEditable, MyGrid.CESEnum_GridColDataType.text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("59521", "测试值59521"), 200, MyGrid.CESEnum_GridColEditStyle.editable, MyGrid.CESEnum_GridColDataType.text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .RowCount = 1
            .SetRow(0, "", "")

        End With
        ' Both columns are read-only. DeCodeImg fills the value column.
        With grdContentOnPageDecoder
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R59520", "含义"), 120, MyGrid.CESEnum_GridColEditStyle.noEditable, MyGrid.CESEnum_GridColDataType.text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R59522", "解析值"), 200, MyGrid.CESEnum_GridColEditStyle.noEditable, MyGrid.CESEnum_GridColDataType.text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .RowCount = 1
            .SetRow(0, "", "")

        End With
    End Sub


    ''' <summary>
    ''' 载入
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmAdm_Standard_Std2dBarcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Any exception during loading disables OK, so a partly filled form cannot be saved.
        Try
            '初始化信息
            m_repo.Connect(SessionContext.ConnState, "", "")
            LoadGrdColHead()
            ' Values and captions are paired by position, so Code 39 Extended carries value 8 even
            ' though it is listed before ITF (6) and Ean 13 (7).
            cboCodeType.SetItems(New String() {1, 2, 3, 4, 5, 8, 6, 7}, New String() {"QR Code", "PDF-417", "DM (Data Matrix)", "Code 128", "Code 39", "Code 39 Extended", "ITF", "Ean 13"}, 1)
            '容错率
            cboErrorCorrectionLevel.SetItems(New String() {1, 2, 3, 4}, New String() {DpiScaler.LocalizeText("R59543", "高(可遮30%)"), DpiScaler.LocalizeText("R59544", "中等(可遮25%)"), DpiScaler.LocalizeText("R59545", "低(可遮15%)"), DpiScaler.LocalizeText("R59546", "最低(可遮7%)")}, Int32.Parse(1))
            '判断是新增还是编辑

            If id = 0 Then
                ' A new record keeps the defaults set above and the empty m_curItem created with
                ' the form.
                Exit Sub
            End If
            '装入
            m_curItem = m_repo.GetOne(id)

            ' If no record is found, OK is disabled and the repository's error is shown instead of
            ' loading the controls.
            If m_curItem Is Nothing Then
                cmdOk.Enabled = False
                ErrorControl.EchoError(m_repo, 0)
                Exit Sub
            End If

            LoadToCtrl()

        Catch ex As Exception
            cmdOk.Enabled = False
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 将数据载入到控件
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadToCtrl()
        ' chkPureBarcode.Enabled, which is read further down, is set by
        ' CodeTpeCbo_SelectedIndexChanged according to the chosen code type.
        With m_curItem
            txtName.Text = .Name
            cboCodeType.ItemData = .CodeType
            txtPartNum.Text = .PartNum
            ' Shown in descriptive form. makeContent and DeCodeImg pass the text box contents
            ' through MakeSplitCharsSpec to get the separator actually used.
            txtSplitChars.Text = .MakeSplitCharsDesc
            If .HasLogo = True Then
                ' If LoadAsync throws, the assignments after it are skipped, so chkLogo and the
                ' logo fields keep their defaults.
                Try
                    picLogo.LoadAsync(.LogoPath)

                    chkLogo.Checked = .HasLogo

                    logoName = .LogoName
                    logoPath = .LogoPath
                Catch ex As Exception

                End Try
            End If
            ' All three grids are sized to PartNum so that row i refers to the same part in each.
            grd.RowCount = .PartNum

            Me.grdContent.RowCount = .PartNum
            Me.grdContentOnPageDecoder.RowCount = .PartNum

            ' Only the name is set in the two content grids. The part id goes only into grd's
            ' hidden column.
            For i As Integer = 0 To .PartNum - 1
                Dim part = .Getpart(i)
                Me.grd.SetRow(i, part.PartName, part.PartId)
                Me.grdContent.SetRow(i, part.PartName)
                Me.grdContentOnPageDecoder.SetRow(i, part.PartName)
                part = Nothing

            Next
            chkOtherCanChange.Checked = .OtherCanDesign
            ' The stored flag and the checkbox are inverted. PureBarcode False checks the box, but
            ' only when this code type allows the option. SaveFromCtrl applies the same inversion.
            chkPureBarcode.Checked = If(chkPureBarcode.Enabled AndAlso .PureBarcode = False, True, False)

            Dim node As System.Xml.XmlElement
            ' TextStyle has the shape root/font with fontName and fontSize attributes, as
            ' SaveFromCtrl builds it. Arial and 9 are passed as defaults, and external resolution
            ' is switched off before parsing.
            If String.IsNullOrEmpty(.TextStyle) = False Then
                xdoc.XmlResolver = Nothing
                xdoc.LoadXml(.TextStyle)
                node = xdoc.SelectSingleNode("root/font")
                TxtFontName.Text = PubFunc.getNodeAttr(node, "fontName", "Arial")
                FontSize2.Value = PubFunc.getNodeAttr(node, "fontSize", 9)
            End If
            cboErrorCorrectionLevel.ItemData = .ErrorCorrectionLevel
            chkProtectiveStrip.Checked = .ProtectiveStrip
            ' Built-in definitions lock name, type and class. They hide the test pages and the
            ' part panel, and show the mobile server URL field instead. CheckValid skips the
            ' part-name checks for them.
            If .BuiltIn = True Then

                txtName.Enabled = False
                cboCodeType.Enabled = False
                txtClass.Enabled = False
                btnSelectStdClass.Enabled = False
                chkOtherCanChange.Visible = False
                tabCtrlMain.TabPages.Remove(PageDecoder)
                tabCtrlMain.TabPages.Remove(PageEncoder)
                SptMain.Panel1Collapsed = True
                sptLogo.Panel2Collapsed = True
                lblWebUrl.Visible = True
                txtWebUrl.Visible = True
                txtWebUrl.WaterMark = DpiScaler.LocalizeText(59551, "请输入移动端服务器地址")
                txtWebUrl.Text = m_curItem.WebUrl

            End If

        End With

    End Sub
    ''' <summary>
    ''' 按确定
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        ' The order is validation, then copying controls into m_curItem, then saving. DialogResult
        ' OK is set only after Save succeeds, which ShowAndReturn relies on. On failure the form
        ' stays open.
        Try
            If CheckValid() = False Then
                Exit Sub
            End If

            SaveFromCtrl()

            If m_repo.Save(m_curItem) = False Then


                ErrorControl.EchoError(m_repo, 0)
                Exit Sub

            End If
            Me.DialogResult = Windows.Forms.DialogResult.OK

            Me.Close()

        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 检查数据的有效性
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CheckValid() As Boolean

        ' Each failing check focuses its control and shows a message. Exit Function returns the
        ' default False. The checks run as name, numeric count, count of at least 1, separator
        ' when the count is above 1, logo, then part names.
        If PubFunc.ClearSpecChar(txtName.Text) = "" Then

            txtName.Focus()
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R54341"))
            Exit Function
        End If

        ' The comparisons below convert txtPartNum.Text to a number implicitly, and this check
        ' keeps them from throwing on non-numeric text.
        If Not IsNumeric(txtPartNum.Text) Then
            tabCtrlMain.SelectedIndex = 0
            txtPartNum.Focus()
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("59523", "请输入项数59523"))
            Exit Function
        End If


        If txtPartNum.Text < 1 Then
            tabCtrlMain.SelectedIndex = 0
            txtPartNum.Focus()
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("59524", "项数需要输入正整数，请重新输入。59524"))
            Exit Function
        End If

        ' With more than one part a separator is needed to join and later split the values. For
        ' example, three values with "|" become "a|b|c".
        If txtPartNum.Text > 1 Then
            If txtSplitChars.Text = "" Then
                tabCtrlMain.SelectedIndex = 0
                txtSplitChars.Focus()
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("59525", "项数超过 1 项时，请输入分隔符。59525"))
                Exit Function
            End If
        End If
        If Not CheckLogoIsOK() Then
            Return False
        End If
        ' Built-in items skip the part-name checks because their part grid panel is hidden.
        If m_curItem.BuiltIn Then
            Return True
        End If
        Dim partName As String
        ' Holds the names already seen as a comma-separated list. ItemExists is tested before each
        ' name is appended, so the second occurrence of a name is reported with its 1-based row
        ' number.
        Dim partNames As String = ""
        For i As Integer = 0 To txtPartNum.Text - 1
            partName = grd.Text(i, 1)

            If PubFunc.ClearSpecChar(partName) = "" Then
                tabCtrlMain.SelectedIndex = 0
                ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("59526", "请输入第 @ 行的含义。59526"), i + 1))
                Return False
            End If
            If PubFunc.ItemExists(partName, partNames, ",") Then

                tabCtrlMain.SelectedIndex = 0
                ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("59527", "第 @ 行的含义 @ 重复了，请重新输入。59527"), i + 1, partName))
                Return False

            End If
            PubFunc.AppItemToList(partName, partNames, ",", False)
        Next
        Return True
    End Function

    ''' <summary>
    ''' 将数据保存到数据源
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SaveFromCtrl()

        With m_curItem

            ' Creator fields are filled only while CreUid is still 0, so only on the first save.
            ' The updater fields are overwritten on every save.
            If .CreUid = 0 Then
                .CreUid = SessionContext.ConnState.loginInfo.userId
                .CreUName = SessionContext.ConnState.loginInfo.userName

            End If

            .UpdUid = SessionContext.ConnState.loginInfo.userId
            .UpdUName = SessionContext.ConnState.loginInfo.userName
            .OtherCanDesign = chkOtherCanChange.Checked
            .Name = PubFunc.ClearSpecChar(txtName.Text)

            .CodeType = cboCodeType.ItemData

            .PartNum = txtPartNum.Text

            .SplitChars = txtSplitChars.Text

            ' SetPartNumber runs before the loop that calls SetPart for indexes 0 to PartNum-1.
            .SetPartNumber(txtPartNum.Text)

            .ClassId = nClassIdSelect

            ' Name and path are cleared when the box is unchecked, even if a file was picked
            ' earlier.
            .LogoName = IIf(chkLogo.Checked, logoName, "")
            .LogoPath = IIf(chkLogo.Checked, logoPath, "")

            ' Each part is rebuilt from grd row i. No is the row index, and PartId comes from the
            ' hidden column, where txtPartNum_Leave puts 0 for new rows. The name is cleaned the
            ' same way CheckValid tested it.
            For i As Integer = 0 To txtPartNum.Text - 1
                Dim part1 As New CESType_2dBarCodePart
                With part1
                    .No = i
                    .PartId = grd.Text(i, PartColumns.ePartId)
                    .PartName = PubFunc.ClearSpecChar(grd.Text(i, PartColumns.eName))
                End With
                .SetPart(part1, i)

            Next

            ' This is the same inversion as in LoadToCtrl. An enabled, unchecked box stores True
            ' and clears TextStyle. A disabled box stores False and still builds a font style.
            .PureBarcode = If(chkPureBarcode.Enabled AndAlso chkPureBarcode.Checked = False, True, False)
            If .PureBarcode Then
                .TextStyle = ""
            Else
                ' A new document is created so that nodes from the XML loaded in LoadToCtrl are
                ' not carried into the new style.
                xdoc = New System.Xml.XmlDocument
                Dim ele As System.Xml.XmlElement
                Dim innerEle As Xml.XmlElement
                ele = xdoc.CreateElement("root")
                xdoc.AppendChild(ele)
                innerEle = xdoc.CreateElement("font")
                ele.AppendChild(innerEle)
                innerEle.SetAttribute("fontName", TxtFontName.Text)
                innerEle.SetAttribute("fontSize", FontSize2.Value)
                .TextStyle = xdoc.OuterXml
            End If
            .ErrorCorrectionLevel = cboErrorCorrectionLevel.ItemData
            .ProtectiveStrip = chkProtectiveStrip.Checked
            .WebUrl = txtWebUrl.Text
        End With

    End Sub
#End Region
    ''' <summary>
    ''' 上移
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        Try
            ' All three grids move their selected row together so row positions stay aligned.
            grd.UpRow(-1)
            grdContent.UpRow(-1)
            grdContentOnPageDecoder.UpRow(-1)
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 下移
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
        Try
            grd.DownRow(-1)
            grdContent.DownRow(-1)
            grdContentOnPageDecoder.DownRow(-1)
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 设置是否允许上下
    ''' </summary>
    ''' <param name="grd"></param>
    ''' <param name="btnUp"></param>
    ''' <param name="btnDown"></param>
    ''' <remarks></remarks>
    Private Sub SetUpDown(ByVal grd As MyGrid, ByVal btnUp As Button, ByVal btnDown As Button)
        ' Both buttons are disabled with zero or one row or with no selection. Otherwise the first
        ' selected row decides. For example, with 3 rows and the last one selected, up is enabled
        ' and down is disabled.
        If grd.Rows.Count <= 1 Then
            btnUp.Enabled = False
            btnDown.Enabled = False
            Exit Sub
        End If
        If grd.SelectedRows.Count <= 0 Then
            btnUp.Enabled = False
            btnDown.Enabled = False
            Exit Sub
        End If

        If grd.SelectedRows(0).Index <= 0 Then
            btnUp.Enabled = False
            btnDown.Enabled = True
        ElseIf grd.SelectedRows(0).Index >= grd.Rows.Count - 1 Then
            btnUp.Enabled = True
            btnDown.Enabled = False
        Else
            btnUp.Enabled = True
            btnDown.Enabled = True
        End If
    End Sub
    Private Sub grd_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grd.CellEndEdit
        ' DataGridView's ColumnIndex is 0-based while Text uses 1-based columns, hence the +1.
        ' Editing a name in grd copies it into the same row of both content grids.
        grdContent.Text(e.RowIndex, e.ColumnIndex + 1) = grd.Text(e.RowIndex, e.ColumnIndex + 1)
        grdContentOnPageDecoder.Text(e.RowIndex, e.ColumnIndex + 1) = grd.Text(e.RowIndex, e.ColumnIndex + 1)
    End Sub
    Private Sub grd_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grd.SelectionChanged
        SetUpDown(grd, btnMoveUp, btnMoveDown)
        If grd.SelectedRows.Count() = 0 Then Exit Sub
        ' Keeps the selection of both content grids on the same row as grd.
        grdContent.SelectedRow(grd.SelectedRows(0).Index())
        grdContentOnPageDecoder.SelectedRow(grd.SelectedRows(0).Index())
    End Sub

    Private Sub txtPartNum_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartNum.Leave
        Try
            ' Empty text is ignored. A value below 1 is reset to 1 and the grids are not resized
            ' on this pass. Non-numeric text makes CDbl throw, which the Catch reports.
            If Me.txtPartNum.Text.Length < 1 Then Exit Sub
            If CDbl(txtPartNum.Text) < 1 Then
                txtPartNum.Text = 1
                Exit Sub
            End If

            ' CInt uses banker's rounding, so 2.5 gives 2 rows and 3.5 gives 4.
            Me.grd.RowCount = CInt(txtPartNum.Text)
            Me.grdContent.RowCount = grd.RowCount
            Me.grdContentOnPageDecoder.RowCount = grd.RowCount
            SetUpDown(grd, btnMoveUp, btnMoveDown)
            If grd.ColumnCount < 2 Then Exit Sub

            ' Rows added by the resize have no part id. Any non-numeric id is set to 0 so that
            ' SaveFromCtrl reads a number.
            For i As Integer = 0 To grd.RowCount - 1
                If Not IsNumeric(grd.Text(i, PartColumns.ePartId)) Then
                    grd.Text(i, PartColumns.ePartId) = 0
                End If
            Next
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' 生成
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnEncode_Click(sender As Object, e As EventArgs) Handles btnEncode.Click
        Try

            ' Encodes txtContent into an image sized to the picture box. The style passed is the
            ' TextStyle currently on m_curItem, not the font controls, so font changes reach it
            ' only after SaveFromCtrl.
            If CheckLogoIsOK() = False Then
                Exit Sub
            End If
            Dim content As String = txtContent.Text()
            If String.IsNullOrEmpty(content) Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("59528", "请先在表格中输入测试值。59528"))
                Exit Sub
            End If
            If cboCodeType.ItemData = CESEnum_CodeType.enuType_ITF Then
                ' ITF needs an even count of digits and at least 6 of them. "123456" passes,
                ' "12345" fails the even test, and "1234" fails the length test.
                If Not IsNumeric(content) OrElse content.Length Mod 2 <> 0 Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("59533", "测试值必须为偶数个数字。"))
                    Exit Sub
                End If
                If content.Length < 6 Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("59534", "测试值长度应大于5位数。"))
                    Exit Sub
                End If
            End If
            picEncodedBarCode.Image = m_bh.Encode(content, cboCodeType.ItemData, picEncodedBarCode.Width, picEncodedBarCode.Height, chkLogo.Checked, logoPath, Not chkPureBarcode.Checked, m_curItem.TextStyle, cboErrorCorrectionLevel.ItemData, chkProtectiveStrip.Checked)
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Joins column 2 of every grdContent row with the separator from MakeSplitCharsSpec. For
    ''' example, A, B and C with "|" give "A|B|C", and empty cells still add a separator. ITF
    ''' content is cut to its first 80 characters before being written to txtContent and returned.
    ''' </summary>
    Private Function makeContent() As String
        Dim token = m_curItem.MakeSplitCharsSpec(txtSplitChars.Text)
        Dim oneunit As String
        Dim content As String = ""
        For i As Integer = 0 To grdContent.RowCount - 1
            oneunit = IIf(i = 0, grdContent.Text(i, 2), content & token & grdContent.Text(i, 2))
            content = oneunit

        Next
        If cboCodeType.ItemData = CESEnum_CodeType.enuType_ITF AndAlso content.Length() > 80 Then
            content = content.Substring(0, 80)
        End If
        txtContent.Text = content
        Return content

    End Function

    ''' <summary>
    ''' Rebuilds the encoder text after each test value edit. The return value is not used here.
    ''' </summary>
    Private Sub grdContent_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdContent.CellEndEdit
        makeContent()
    End Sub
    ''' <summary>
    ''' 编码页上保存 数据
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnEcoderSave_Click(sender As Object, e As EventArgs) Handles btnEncoderSave.Click
        Try
            ' Nothing is saved until an image has been encoded.
            If picEncodedBarCode.Image Is Nothing Then
                Exit Sub

            End If
            Dim fileName As String = String.Empty
            Using frm As New System.Windows.Forms.SaveFileDialog
                frm.DefaultExt = "png"
                frm.Filter = "PNG Files (*.png)|*.png|SVG Files (*.svg)|*.svg|BMP Files (*.bmp)|*.bmp|TIFF Files (*.tif)|*.tif|JPG Files (*.jpg)|*.jpg|All Files (*.*)|*.*"

                If frm.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then
                    Return
                End If
                fileName = frm.FileName
            End Using
            ' Passes the chosen file name, the current content and type, and the same Not
            ' chkPureBarcode.Checked flag that btnEncode_Click uses.
            m_bh.saveBarcodeFile(picEncodedBarCode.Image, txtContent.Text, cboCodeType.ItemData, picEncodedBarCode.Width, picEncodedBarCode.Height, fileName, Not chkPureBarcode.Checked)


        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Switches to the decoder page and decodes the encoded image directly, so the round trip can
    ''' be checked without writing a file.
    ''' </summary>
    Private Sub btnDeocdeOnEncoder_Click(sender As Object, e As EventArgs) Handles btnDecodeOnEncoder.Click
        Try
            If picEncodedBarCode.Image Is Nothing Then
                Exit Sub
            End If
            tabCtrlMain.SelectedTab = PageDecoder
            '将编码测试的标签页上的数据复制到解码测试标签页上
            picBarcode.Image = picEncodedBarCode.Image
            DeCodeImg(picEncodedBarCode.Image)

        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub
    Private Sub btnSelSampleBarcodeImage_Click(sender As Object, e As EventArgs) Handles btnSelectBarcodeImageFileForDecoding.Click
        Using fd As New OpenFileDialog
            ' Only sets the path. The preview is loaded by txtBarcodeImageFile_TextChanged when
            ' the text changes.
            fd.FileName = txtBarcodeImageFile.Text
            fd.Multiselect = False
            If fd.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
                Return
            End If
            '将文件名设置到控件上
            Me.txtBarcodeImageFile.Text = fd.FileName
            Return
        End Using
    End Sub
    Private Sub txtBarcodeImageFile_TextChanged(sender As Object, e As EventArgs) Handles txtBarcodeImageFile.TextChanged
        Try
            Dim str As String = txtBarcodeImageFile.Text
            ' The preview loads only for a file that exists, so partly typed paths are ignored.
            If System.IO.File.Exists(str) Then
                picBarcode.LoadAsync(str)
            End If

        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub
    Private Sub DecodeFirstBarcode_Click(sender As Object, e As EventArgs) Handles btnDecodeOnDecoder.Click
        Try
            Dim imageFile As String = txtBarcodeImageFile.Text
            If IO.File.Exists(imageFile) = False Then
                ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R59529", "未找到文件: @ "), imageFile))
                Exit Sub
            End If
            ' The image is read from disk rather than from the preview box, and the bitmap is
            ' disposed after decoding.
            Using bmp As Bitmap = Bitmap.FromFile(imageFile)
                DeCodeImg(bmp)
            End Using

        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' An empty decode result leaves the type box and the grid as they were. Otherwise the text is
    ''' split on the same separator that makeContent uses, and the first min(rows, pieces) pieces
    ''' fill column 2.
    ''' </summary>
    Private Sub DeCodeImg(ByVal ibmp As Bitmap)
        Me.txtDecoderContent.Text = ""

        Dim txtResult As String = m_bh.Decode(ibmp)

        If String.IsNullOrEmpty(txtResult) Then

            Exit Sub
        End If
        Me.ShowGrdResult()

        Dim arr() As String = txtResult.Split(m_curItem.MakeSplitCharsSpec(txtSplitChars.Text))

        ' With 3 rows and "A|B", rows 1 and 2 are filled and row 3 keeps its old value. With 4
        ' pieces and 3 rows, the fourth piece is dropped.
        Dim minRowCount As Integer = Math.Min(grdContentOnPageDecoder.RowCount, arr.Length)

        If minRowCount < 1 Then

            Exit Sub
        End If

        For i As Integer = 0 To minRowCount - 1
            Me.grdContentOnPageDecoder.Text(i, 2) = arr(i)
        Next

    End Sub

    Private Sub ButtonExtendedResult_Click(sender As Object, e As EventArgs) Handles btnExtendedResult.Click
        Try
            ' This is the result the helper parsed during the last decode. Nothing opens when it
            ' is Nothing.
            Dim extendedResult As ZXing.Client.Result.ParsedResult = m_bh.LastParsedResult()
            If (extendedResult Is Nothing) Then
                Exit Sub
            End If

            Using form = New frmAdm_ExtendedResultForm()

                form.Result = extendedResult
                form.ShowDialog(Me)
            End Using
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub
    Private Sub btnSelectStdClass_Click(sender As Object, e As EventArgs) Handles btnSelectStdClass.Click
        Try
            Dim s As CESEnum_StdType
            s = CESEnum_StdType.E2bBarCode
            Dim createNewUnit As Boolean = False
            ' When the dialog returns True, the text box is refreshed from m_classSelect. The
            ' created-unit flag is recorded even when the dialog returns False.
            If CMControl.ShowSelectStdDialog(s, nClassIdSelect, m_classSelect, "", True, createNewUnit) Then
                txtClass.Text = m_classSelect
            End If
            If createNewUnit Then bHasCreateNewUnit = True
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub


    Private Sub CodeTpeCbo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodeType.SelectedIndexChanged
        ' The logo panel and the logo checkbox apply only to QR Code. Any other type collapses the
        ' panel and unchecks the logo.
        sptLogo.Panel1Collapsed = Not cboCodeType.ItemData = CESEnum_CodeType.enuType_QRCODE
        If (Not cboCodeType.ItemData = CESEnum_CodeType.enuType_QRCODE) AndAlso (chkLogo.Checked) Then
            chkLogo.Checked = False
        End If
        ' Swaps only the default-looking separators. Code 39 types turn "|" into "-", and other
        ' types turn "-" back into "|". Any other separator text is left alone.
        If cboCodeType.ItemData = CESEnum_CodeType.enuType_Code39 OrElse cboCodeType.ItemData = CESEnum_CodeType.enuType_Code39_Extended Then
            If txtSplitChars.Text = "|" Then
                txtSplitChars.Text = "-"
            End If
        Else
            If txtSplitChars.Text = "-" Then
                txtSplitChars.Text = "|"
            End If
        End If
        ' ITF forces a single part and hides the part panel, matching the single value that
        ' makeContent truncates for ITF.
        If cboCodeType.ItemData = CESEnum_CodeType.enuType_ITF Then
            SptMain.Panel1Collapsed = True
            txtPartNum.Text = 1
        Else
            SptMain.Panel1Collapsed = False
        End If
        ' The pure-barcode option is offered only for the linear types listed here, and it is
        ' unchecked when disabled. Error correction is enabled only for QR Code, and the
        ' protective strip only for EAN-13.
        chkPureBarcode.Enabled = cboCodeType.ItemData = CESEnum_CodeType.enuType_Code128 OrElse cboCodeType.ItemData = CESEnum_CodeType.enuType_Code39 OrElse cboCodeType.ItemData = CESEnum_CodeType.enuType_ITF OrElse cboCodeType.ItemData = CESEnum_CodeType.enuType_EAN13 OrElse cboCodeType.ItemData = CESEnum_CodeType.enuType_Code39_Extended
        If chkPureBarcode.Enabled = False Then
            chkPureBarcode.Checked = False
        End If
        cboErrorCorrectionLevel.Enabled = cboCodeType.ItemData = CESEnum_CodeType.enuType_QRCODE
        chkProtectiveStrip.Enabled = cboCodeType.ItemData = CESEnum_CodeType.enuType_EAN13
        If chkProtectiveStrip.Enabled = False Then
            chkProtectiveStrip.Checked = False
        End If

    End Sub

    Private Sub chklogo_CheckedChanged(sender As Object, e As EventArgs) Handles chkLogo.CheckedChanged
        ' The file button is usable only while a logo is wanted. Unchecking keeps the chosen path,
        ' which SaveFromCtrl then ignores.
        Me.btnSelFile.Enabled = chkLogo.Checked


    End Sub

    Private Sub btnSelFile_Click(sender As Object, e As EventArgs) Handles btnSelFile.Click
        Dim exts As String = "ico,jpg,bmp,gif,jpeg,png,emf,wmf,jfif,dib,rle,bmz,gfa,emz,wmz,pcz,pct,pict,cdr,cgm,eps,wpg,pcd,pcx,mix,tif,tiff,fpx,*"
        Dim filepath As String = logoPath
        filepath = ModFolder.SelectFileDlg(exts, filepath)
        ' Cancelling returns an empty path and leaves the current logo unchanged. Files rejected
        ' by IsForbiddonUploadFile are never loaded.
        If String.IsNullOrEmpty(filepath) Then Exit Sub
        If PubFunc.IsForbiddonUploadFile(filepath) Then
            ErrorControl.EchoMsg("forbidden file")
            Exit Sub
        End If
        Try

            ' The path and name are updated only if LoadAsync does not throw.
            picLogo.LoadAsync(filepath)
            logoPath = filepath
            logoName = System.IO.Path.GetFileName(filepath)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Used by both encoding and OK. A checked logo box with no path is refused, and focus moves to
    ''' the file button.
    ''' </summary>
    Private Function CheckLogoIsOK() As Boolean
        If chkLogo.Checked AndAlso String.IsNullOrEmpty(logoPath) Then
            tabCtrlMain.SelectedIndex = 0
            btnSelFile.Focus()
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R59532", "请先选择图标文件。59532"))
            Return False
        End If
        Return True
    End Function

    Private Sub btnInsertSymbol_Click(sender As Object, e As EventArgs) Handles btnInsertSymbol.Click

        Dim result As String = ""
        Using frm As New frmPub_SelSymbol
            ' A cancelled symbol dialog leaves the separator unchanged.
            If frm.ShowAndReturn(result) <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
        End Using
        ' The symbol is appended wrapped in braces, so choosing X turns "|" into "|{X}". This raw
        ' text is what MakeSplitCharsSpec later receives.
        txtSplitChars.Text = txtSplitChars.Text() & "{" & result & "}"

    End Sub

    Private Sub chkPureBarcode_CheckedChanged(sender As Object, e As EventArgs) Handles chkPureBarcode.CheckedChanged
        ' The font controls are usable only while the box is checked, which is the state that
        ' keeps a TextStyle on save.
        grpTextStyle.Enabled = chkPureBarcode.Checked
    End Sub

    Private Sub btnSelFont_Click(sender As Object, e As EventArgs) Handles BtnSelFont.Click
        Dim familyName As String
        '查找字体
        Dim dic As New Dictionary(Of String, String)
        Dim oneFamily As System.Drawing.FontFamily
        Using SysFonts As New System.Drawing.Text.InstalledFontCollection()
            ' Each installed family name is both key and shown value in the picker.
            For Each oneFamily In SysFonts.Families
                dic.Add(oneFamily.Name, oneFamily.Name)
            Next
        End Using
        familyName = ""
        Using frm As New frmPub_ComboToGrid

            ' The chosen name only goes into TxtFontName. It reaches TextStyle on the next
            ' SaveFromCtrl.
            If frm.ShowAndReturn(DpiScaler.LocalizeText(62809, "选择字体"), DpiScaler.LocalizeText(62810, "字体名称"), dic, familyName) = Windows.Forms.DialogResult.OK Then
                TxtFontName.Text = familyName
            End If
        End Using
    End Sub
End Class
End Namespace
