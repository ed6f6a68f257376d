' Loads one sheet's print and page settings from XML into this dialog's controls and lets the user
' edit paper, margins, header and footer rows, overprint and no-print fields, zoom and watermark
' options. ShowModal stores its arguments in fields and then calls Show, so the Load handler
' LoadSettings can read them. LoadSettings fills the combo, then LoadSheetXml and
' LoadPaperSettings copy values from _sheetNode, and the watermark is read from _propRoot. The
' button handlers change state such as _paper, _printFieldIds and _isChanged, and ShowModal hands
' _isChanged back only on OK. Option Compare Text makes every string comparison here
' case-insensitive, so "false" also matches "False".
Option Compare Text

Imports System.Xml
Imports ObtaTor

Namespace ObtaTor
Partial Friend Class PageSetupDialog
    Inherits ObtaTor.BaseDialogForm

    Private WithEvents ImageList As System.Windows.Forms.ImageList

    ''' <summary>
    ''' Shows the form without blocking and then pumps messages every 50 ms until the form is
    ''' disposed, so the call returns only after the dialog closes. fPageStyleModified is written
    ''' only on OK and otherwise keeps the caller's value. Afterwards the window handle held in
    ''' SessionContext.PropSettings is brought to the foreground.
    ''' </summary>
    Public Function ShowModal(ByVal Tmodule As String, ByVal tshname As String, ByVal Rtfile As String, ByVal Prtrg As Integer, ByVal RngsTable As XmlElement, ByVal RtProps As XmlElement, ByRef fPageStyleModified As Boolean) As DialogResult
        Me._expressionContext = Tmodule
        Me._cellSelectorPrefix = tshname
        Me._sheetNo = Rtfile
        Me._which = Prtrg
        Me._propRoot = RngsTable
        Me._sheetNode = RtProps
        ' The fields must be set before Show, because Show raises Load and LoadSettings reads
        ' _sheetNode, _propRoot, _sheetNo and _which.
        Me.Show()
        Do While Me.IsDisposed = False
            System.Threading.Thread.Sleep(50)
            Application.DoEvents()
        Loop
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            fPageStyleModified = Me._isChanged
        End If
        '激活报表所在应用
        NativeMethods.SetForegroundWindow(CType(SessionContext.PropSettings.ExcelAppHwnd, System.IntPtr))
        Return Me.DialogResult
    End Function

    ''' <summary>
    ''' Reuses a lone grid row while its Address cell is empty and otherwise appends a row. For
    ''' example, with RowCount 1 and an empty address, row 0 is selected and no row is added. In
    ''' every case the current row gets the "delete" image.
    ''' </summary>
    Private Sub AddRow()

        If Grid.RowCount = 1 Then
            If Me.Grid.Text(0, GridColumn.Address) = "" Then
                Me.Grid.SelectedRow(0)
            Else
                Me.Grid.RowCount = Me.Grid.RowCount + 1
                Me.Grid.SelectedRow(Me.Grid.RowCount - 1)
            End If
        Else
            Me.Grid.RowCount = Me.Grid.RowCount + 1
            Me.Grid.SelectedRow(Me.Grid.RowCount - 1)
        End If
        Me.Grid.ImageValue(Me.Grid.CurrentRowIndex, GridColumn.Delete) = Me.ImageList.Images("delete")
    End Sub

    '判断grouplevels有效行,返回有效行存在标识
    Private Function HasEmptyRow() As Boolean
        Dim iRowId As Integer
        For iRowId = 1 To Me.Grid.RowCount - 1
            If Me.Grid.Text(iRowId, GridColumn.Address) = "" And Me.Grid.Text(iRowId, GridColumn.Display) = "" Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub OnNotPrintAreaChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotPrintAreaCombo.SelectedIndexChanged
        ' An ItemData of 0 enables field picking. Any other value disables it and discards the
        ' chosen ids and names, so a later switch back starts with an empty selection.
        If CInt(NotPrintAreaCombo.ItemData) = 0 Then
            Me.SelectNotPrintFieldsButton.Enabled = True
        Else
            Me.SelectNotPrintFieldsButton.Enabled = False
            Me._notPrintFieldIds = ""
            Me.NotPrintFieldsTextBox.Text = ""
        End If
    End Sub

    Private Sub OnOverprintChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OverprintCheckBox.CheckStateChanged
        ' Both lines depend on the exact check state, so Indeterminate disables both the
        ' print-field group and tab 4.
        Me.PrintFieldsGroup.Enabled = Me.OverprintCheckBox.CheckState = CheckState.Checked
        Me.SettingsTabs.TabPages(4).Enabled = Me.OverprintCheckBox.CheckState = CheckState.Unchecked
    End Sub
    Private Sub OnCancel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        '取消返回
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Passes the current index and title to the paper picker and copies the results back only when
    ''' the picker returns True. _isChanged is assigned rather than combined, so choosing the paper
    ''' that is already set makes it False.
    ''' </summary>
    Private Sub ChoosePrintPaper(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectPaperButton.Click
        On Error GoTo ErrorHandler
        '选择纸张
        Dim retPaperType As Integer = Me._paper.Index
        Dim retPaperOrientation As String = Me._paper.Title

        If CMControl.ShowPrintPaper(retPaperOrientation, retPaperType) = False Then Exit Sub
        ' The comparison runs before _paper.Index is overwritten. Otherwise it would always
        ' compare the new value with itself.
        Me._isChanged = (Me._paper.Index <> retPaperType)
        Me._paper.Index = retPaperType
        Me._paper.Title = retPaperOrientation


        ' PaperSizes is zero-based but Index is one-based. An Index of 0 fails here and goes to
        ' ErrorHandler.
        Me._paper.Height = PrinterForms.PaperSizes(Me._paper.Index - 1).HeightMm

        Me._paper.Width = PrinterForms.PaperSizes(Me._paper.Index - 1).WidthMm


        ' Refreshes the boxes from _paper. For example, a Width of 2100 shows as "21.00".
        Me.ShowPaperSettings()
ExitHandler:
        Exit Sub
ErrorHandler:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume ExitHandler
    End Sub
    Private Sub SelectPrintFields(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectRangeButton.Click
        Dim pvalue As String = Me._printFieldIds
        Dim reVal As String = ""
        Dim prptTitle As String = DpiScaler.LocalizeText("R33086")
        ' _printFieldIds holds the overprint field ids and the text box holds their display
        ' names. Both change only on confirm.
        If CMControl.ShowSelFlds(_expressionContext, prptTitle, pvalue, reVal, False, True) = True Then
            Me.PrintFieldsTextBox.Text = reVal
            Me._printFieldIds = pvalue
        End If
    End Sub
    Private Sub SelectNoPrintFields(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectNotPrintFieldsButton.Click
        Dim pvalue As String = Me._notPrintFieldIds
        Dim reVal As String = ""
        Dim prptTitle As String = DpiScaler.LocalizeText("R33087")
        If CMControl.ShowSelFlds(_expressionContext, prptTitle, pvalue, reVal, False, True) = True Then
            Me.NotPrintFieldsTextBox.Text = reVal
            Me._notPrintFieldIds = pvalue
        End If
    End Sub
    Private Sub PickFooterRows(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FooterCellSelector.Click
        On Error GoTo ErrorHandler
        ' Records which property the cell selection is for before the selector opens, because the
        ' same selector serves both header and footer.
        Me._currentPageTarget = PrinterForms.PropertyName.ePageFooter
        Me.OpenCellSelector(Me.BuildPageText(Me.FooterBox.Text))
        Exit Sub
ErrorHandler:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub
    Private Sub PickHeaderRows(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeaderCellSelector.Click
        On Error GoTo ErrorHandler
        Me._currentPageTarget = PrinterForms.PropertyName.ePageHeader
        Me.OpenCellSelector(Me.BuildPageText(Me.HeaderBox.Text))
        Exit Sub
ErrorHandler:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' Turns a row range into absolute form. For example, "3:5" gives "$3:$5" and a single "4"
    ''' gives "$4:$4". When there are several colons, only the first two parts are used, and an
    ''' empty input gives "$:$".
    ''' </summary>
    Private Function BuildPageText(ByVal Rng As String) As String
        Dim DestRng As String
        Dim rngarr() As String
        Dim colonPos As Integer = InStr(1, Rng, ":", CompareMethod.Text)
        If colonPos > 0 Then
            rngarr = Microsoft.VisualBasic.Split(Rng, ":", , CompareMethod.Text)
        Else
            ' ReDim creates three elements and only the first two are filled. This keeps index 1
            ' valid on the no-colon path.
            ReDim rngarr(2)
            rngarr(0) = Rng
            rngarr(1) = Rng
        End If
        DestRng = "$" & rngarr(0) & ":" & "$" & rngarr(1)
        Return DestRng
    End Function
    Private Sub ClearFooterText(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveFooterButton.Click
        '清除页脚引用
        On Error GoTo ErrorHandler
        Me.FooterBox.Text = ""
        Me.RemoveFooterButton.Enabled = False
        Me.FooterLabel.Text = DpiScaler.LocalizeText(33009)
        Exit Sub
ErrorHandler:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub
    Private Sub ClearHeaderText(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveHeaderButton.Click
        '清除页眉引用
        On Error GoTo ErrorHandler
        Me.HeaderBox.Text = ""
        ' Clearing the header also clears the selector's Tag.
        Me.HeaderCellSelector.Tag = ""
        Me.RemoveHeaderButton.Enabled = False
        Me.HeaderLabel.Text = DpiScaler.LocalizeText(33012)
        Exit Sub
ErrorHandler:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub
    Private Sub CommitHeader(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetHeaderButton.Click
        On Error GoTo ErrorHandler
        '生效页眉引用
        If Trim(Me.HeaderBox.Text) = "" Then Exit Sub
        Me.HeaderLabel.Text = DpiScaler.LocalizeText(33013)
        Me.RemoveHeaderButton.Enabled = True
        Me.SetHeaderButton.Enabled = False
        Exit Sub
ErrorHandler:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub
    Private Sub CommitFooter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetFooterButton.Click
        On Error GoTo ErrorHandler
        '生效页脚引用
        If Me.FooterBox.Text = "" Then Exit Sub
        Me.FooterLabel.Text = DpiScaler.LocalizeText(33014)
        Me.RemoveFooterButton.Enabled = True
        Me.SetFooterButton.Enabled = False
        Exit Sub
ErrorHandler:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub


    ''' <summary>
    ''' Runs when the form loads. The steps are ordered: the combo gets its two items before
    ''' LoadSheetXml, because LoadSheetXml may set SelectedIndex 1. Any error, including one raised
    ''' inside LoadSheetXml, which has no handler of its own, ends in ErrorHandler. That handler
    ''' disables OK so that a partly loaded form cannot be confirmed.
    ''' </summary>
    Private Sub LoadSettings(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrorHandler
        '定制标识
        Me._isChanged = False

        '初始化页设置数据到窗体
        PrinterForms.LoadPaperInfo()

        Me.SetupGridColumns()

        Me.FillComboItems()

        Dim bpsnode As XmlNode
        Dim wmnode As XmlNode

        '设置初始化参数
        With Me.NotPrintAreaCombo
            .AddItem(PrinterForms.PrintRangeSelection.None, DpiScaler.LocalizeText(33057), True)
            .AddItem(PrinterForms.PrintRangeSelection.Specific, DpiScaler.LocalizeText(33058), True)
            .SelectedIndex = 0
        End With

        Call Me.LoadSheetXml()

        ' The handlers are called directly so that the enabled states match the loaded values even
        ' when loading raised no change event.
        Call Me.OnNotPrintAreaChanged(Me.NotPrintAreaCombo, New System.EventArgs())

        Call Me.OnOverprintChanged(Me.OverprintCheckBox, New System.EventArgs())

        ' A _which of 0 or 1 opens tab 1. Any other value opens tab 0.
        Select Case Me._which

            Case 0
                Me.SettingsTabs.SelectedIndex = 1
            Case 1
                Me.SettingsTabs.SelectedIndex = 1
            Case 2
                Me.SettingsTabs.SelectedIndex = 0
            Case Else
                Me.SettingsTabs.SelectedIndex = 0
        End Select

        '显示是否全文加水印的设置
        bpsnode = Me._propRoot.SelectSingleNode("RT/Sheet[@sh='" & Me._sheetNo & "']/Prop[@PropName='watermarkingenabled']")
        If Not bpsnode Is Nothing Then
            ' If the Prop node has no PropValue1 attribute, GetNamedItem returns Nothing and
            ' reading InnerText raises an error that goes to ErrorHandler.
            Select Case bpsnode.Attributes.GetNamedItem("PropValue1").InnerText
                Case "0"
                    Me.NoWatermarkRadio.Checked = True
                Case "1"
                    Me.CustomWatermarkRadio.Checked = True
                Case "2"
                    Me.SystemWatermarkRadio.Checked = True
                Case Else
                    Me.NoWatermarkRadio.Checked = True
            End Select
        Else
            Me.NoWatermarkRadio.Checked = True
        End If

        ' Runs after a radio button has been checked, so the watermark controls follow the loaded
        ' choice.
        Call OnWatermarkTypeClick(Me.CustomWatermarkRadio, New System.EventArgs)

        wmnode = Me._propRoot.SelectSingleNode("RT/Sheet[@sh='" & Me._sheetNo & "']/WaterMarking")
        ' A watermark object is created only when a WaterMarking node exists. Otherwise _waterMark
        ' keeps whatever it held before.
        If Not wmnode Is Nothing Then
            Me._waterMark = New ESWaterMarking()
            Me._waterMark.FromXml(CType(wmnode, XmlElement), False)
        End If

        Exit Sub
ErrorHandler:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Me.OkButton.Enabled = False
    End Sub

#Region "报表设置相关函数"
    Private Sub LoadSheetXml()
        ' With no sheet node, nothing is loaded and every control keeps its designer default.
        If Me._sheetNode Is Nothing Then Exit Sub
        Dim idt1, ifld1 As Integer
        Dim tblRepos As ESRtTableRepo
        Dim parr As Object
        Dim tblColl As ESRtTables
        Dim disnms, res As String
        Dim fids As String = ""
        res = ""
        disnms = ""


        '页面打印方向
        res = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.eOrientation, "", "", "")
        ' Only "2" means landscape. Any other value, including an empty one, gives portrait.
        If res = "2" Then
            Me.LandscapeRadio.Checked = True
        Else
            Me.PortraitRadio.Checked = True
        End If

        Dim margins As String


        '页边距
        margins = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.eMargin, "", "", "")
        ' Margins are stored as one "|"-separated string and indexed by MarginSide. Each part is
        ' converted to Double on the call, so a non-numeric part raises an error that ends in
        ' LoadSettings' handler.
        If Len(margins) > 0 Then
            parr = Split(margins, "|")
            Me.MarginLeftBox.Text = Me.PointsToCm(parr(PrinterForms.MarginSide.MarginL))
            Me.MarginTopBox.Text = Me.PointsToCm(parr(PrinterForms.MarginSide.MarginT))
            Me.MarginRightBox.Text = Me.PointsToCm(parr(PrinterForms.MarginSide.MarginR))
            Me.MarginBottomBox.Text = Me.PointsToCm(parr(PrinterForms.MarginSide.MarginB))

        End If

        res = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.eIgnoreColor, "", "", "")
        ' A numeric value is cast directly to CheckState, where 0 is unchecked, 1 is checked and 2
        ' is indeterminate.
        If IsNumeric(res) Then Me.IgnoreColorCheck.CheckState = CType(res, System.Windows.Forms.CheckState)

        '设置纸张
        Me.LoadPaperSettings()
        Me.ShowPaperSettings()

        '页眉页脚
        Me.HeaderBox.Text = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.ePageHeader, "", "", "")
        Me.FooterBox.Text = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.ePageFooter, "", "", "")
        Me.FooterFixedCheck.CheckState = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.eFooterFixed, "", "", "0")
        Me.ReportFooterFixedCheck.CheckState = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.eRptFooterFixed, "", "", "0")

        Me.LoadGridRows()

        Me.WebHeaderTextBox.Text = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.eWebPageHeader, "", "", "")
        Me.WebFooterTextBox.Text = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.eWebPageFooter, "", "", "")

        Dim strOverPrint As String = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.eOverprint, fids, disnms, "")

        tblRepos = New ESRtTableRepo()
        tblRepos.Connect(SessionContext.ConnState, "", "")
        ' The table list is fetched once and reused by both the overprint pass and the no-print
        ' pass below.
        tblColl = tblRepos.GetAll(Me._expressionContext, True, True, True, False)
        For idt1 = 0 To tblColl.Count - 1
            For ifld1 = 0 To tblColl.Item(idt1).Fields.Count - 1
                If tblColl.Item(idt1).Fields.Item(ifld1).OverPrint = True Then
                    PubFunc.AppItemToList(tblColl.Item(idt1).Fields.Item(ifld1).FullName, disnms, ",", False)
                    PubFunc.AppItemToList(CStr(tblColl.Item(idt1).Fields.Item(ifld1).Id), fids, ",", False)
                End If
            Next
        Next
        If IsNumeric(strOverPrint) Then
            Me.OverprintCheckBox.CheckState = CType(CShort(strOverPrint), System.Windows.Forms.CheckState)
            ' The collected ids and names are taken only when the stored value is 1. Any other
            ' numeric value sets only the check box.
            If CDbl(strOverPrint) = 1 Then
                Me._printFieldIds = fids
                Me.PrintFieldsTextBox.Text = disnms
            End If
        End If

        '不打印行列
        strOverPrint = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.eNotPrint_rngType, fids, disnms, "")
        For idt1 = 0 To tblColl.Count - 1
            For ifld1 = 0 To tblColl.Item(idt1).Fields.Count - 1
                If tblColl.Item(idt1).Fields.Item(ifld1).NoPrint = True Then
                    PubFunc.AppItemToList(tblColl.Item(idt1).Fields.Item(ifld1).FullName, disnms, ",", False)
                    PubFunc.AppItemToList(CStr(tblColl.Item(idt1).Fields.Item(ifld1).Id), fids, ",", False)
                End If
            Next
        Next
        ' Only the stored value "0" selects the specific-range item and loads the collected
        ' no-print fields.
        If IsNumeric(strOverPrint) Then
            If strOverPrint = "0" Then
                ' The index must change before the field lists are assigned, because setting it
                ' raises OnNotPrintAreaChanged, which can clear _notPrintFieldIds and the text box.
                Me.NotPrintAreaCombo.SelectedIndex = 1
                Me._notPrintFieldIds = fids
                Me.NotPrintFieldsTextBox.Text = disnms
            End If
        End If
        Me.RefreshHeightCheckBox.CheckState = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.eRefreshHeight, "", "", "0")
        Dim i As Integer = 100
        ' The zoom is read as text and converted to Integer, with 100 as the default. A non-zero
        ' value selects percentage zoom and sets both fit boxes to 1. Zero selects fit-to-pages
        ' mode and reads the page counts.
        i = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.eZoom, "", "", "100")
        If i <> 0 Then
            Me.ZoomType0Radio.Checked = True
            Me.FitWideBox.Text = 1
            Me.FitTallBox.Text = 1
            Me.ZoomBox.Text = i
        Else
            Me.ZoomType1Radio.Checked = True
            Me.FitWideBox.Text = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.eFitToPagesWide, "", "", "")
            ' A stored "False" means no page count, so the box is shown empty.
            If FitWideBox.Text = "False" Then
                Me.FitWideBox.Text = ""
            End If
            Me.FitTallBox.Text = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.eFitToPagesTall, "", "", "")
            If FitTallBox.Text = "False" Then
                Me.FitTallBox.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every numeric property is applied only when it parses, so a missing value leaves the
    ''' matching _paper member as it was. The title is always taken, even when it is empty.
    ''' </summary>
    Private Sub LoadPaperSettings()
        '设置页面属性
        Dim res As String

        '设置纸张类型
        res = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.ePaperNo, "", "", "")
        If IsNumeric(res) Then Me._paper.Index = CInt(res)
        res = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.ePaperName, "", "", "")
        Me._paper.Title = res
        res = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.ePaperSizeUnit, "", "", "")
        If IsNumeric(res) Then Me._paper.DataType = CType(CShort(res), PrinterForms.MeasurementUnit)
        res = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.ePaperWidth, "", "", "")
        If IsNumeric(res) Then Me._paper.Width = CInt(res)
        res = PrinterForms.GetPropertyValue(Me._sheetNode, PrinterForms.PropertyName.ePaperHeight, "", "", "")
        If IsNumeric(res) Then Me._paper.Height = CInt(res)

        ' Paper picking is allowed only when PrinterForms reports at least one form.
        Me.SelectPaperButton.Enabled = PrinterForms.FormCount > 0
    End Sub

    Private Sub SavePaperSettings(ByRef propsXml As XmlElement)
        Dim propIndex As Integer = 0
        ' Property slots 14, 23, 17, 16 and 15 receive type, name, unit, height and
        ' width.
        Me.SetPropElement(propsXml, propIndex, PrinterForms.PropertyNames(PrinterForms.PropertyName.ePaperNo), CStr(Me._paper.Index), "", "")
        Me.SetPropElement(propsXml, propIndex, PrinterForms.PropertyNames(PrinterForms.PropertyName.ePaperName), Me._paper.Title, "", "")
        ' DataType is written as its integer value, the same form that LoadPaperSettings reads
        ' back through CShort.
        Me.SetPropElement(propsXml, propIndex, PrinterForms.PropertyNames(PrinterForms.PropertyName.ePaperSizeUnit), CStr(CInt(Me._paper.DataType)), "", "")
        Me.SetPropElement(propsXml, propIndex, PrinterForms.PropertyNames(PrinterForms.PropertyName.ePaperHeight), CStr(Me._paper.Height), "", "")
        Me.SetPropElement(propsXml, propIndex, PrinterForms.PropertyNames(PrinterForms.PropertyName.ePaperWidth), CStr(Me._paper.Width), "", "")
    End Sub

    Private Sub ShowPaperSettings()
        Me.PaperSizeBox.Text = Me._paper.Title

        ' The stored values are divided by 100 and shown with two decimals. For example, 2970
        ' shows as "29.70".
        Me.PaperWidthBox.Text = Format(Me._paper.Width / 100, "######0.00")
        Me.PaperHeightBox.Text = Format(Me._paper.Height / 100, "######0.00")

        ' Centimeters are selected whatever DataType was loaded.
        Me.CentimeterRadio.Checked = True
    End Sub

    ''' <summary>
    ''' Scales by 0.035 and rounds to one decimal. For example, 72 becomes 2.52, which rounds to
    ''' 2.5. The parameter is typed Double, so IsNumeric is always True here.
    ''' </summary>
    Private Function PointsToCm(ByVal param As Double) As Double
        If IsNumeric(param) Then Return Math.Round(param * 0.035, 1)
    End Function
    ''' <summary>
    ''' Reverses the scale without rounding, so a round trip is not exact. For example, 72 becomes
    ''' 2.5 on the way in and 71.43 on the way back.
    ''' </summary>
    Private Function CmToPoints(ByVal param As Double) As Double
        If IsNumeric(param) Then Return param / 0.035
    End Function

#End Region
End Class
End Namespace
