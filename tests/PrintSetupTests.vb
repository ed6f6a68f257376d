Imports System.Reflection
Imports CLDBCommon

''' <summary>
''' The header/footer expression editor and the page setup through their entries (they call
''' CMControl, so this file builds once CMControl is in; their ImageLists need placeholder images
''' to construct), then the margin, paper and token rules.
''' </summary>
Public Class PrintSetupTests

    Private Shared Function Ctl(ByVal o As Object, ByVal name As String) As Object
        Return PrintTests.Ctl(o, name)
    End Function

    <Fact>
    Public Sub PrintExp_TokensRoundTripAndCancelKeepsValues()
        Dim exp As String = "第 [页码] 页 共 [总页数] 页 [打印时间]", conv As String = ""
        Dim frm As New PrintExpressionForm
        PrintTests.WhenShown(frm, Sub(f) CType(Ctl(f, "btnOk"), Button).PerformClick())
        Assert.Equal(DialogResult.OK, frm.ShowExpressionDialog("", exp, conv))
        Assert.Equal("第 [PageNumber] 页 共 [TotalPage] 页 [PrintTime]", conv)
        Assert.Equal(exp, New PrintExpressionForm().ToDisplayExpression(conv))
        frm = New PrintExpressionForm
        PrintTests.WhenShown(frm, Sub(f)
                                      CType(Ctl(f, "TextExp"), RichTextBox).Text = "x"
                                      CType(Ctl(f, "btnCancel"), Button).PerformClick()
                                  End Sub)
        frm.ShowExpressionDialog("", exp, conv)
        Assert.Equal("第 [PageNumber] 页 共 [TotalPage] 页 [PrintTime]", conv)
    End Sub

    <Fact>
    Public Sub PrintExp_ClickSelectsTheTokenUnderTheCaret()
        Dim sel As New List(Of String), exp As String = "", conv As String = ""
        PrintTests.Popups = 0
        Dim frm As New PrintExpressionForm
        PrintTests.WhenShown(frm, Sub(f)
                                      Dim t As RichTextBox = CType(Ctl(f, "TextExp"), RichTextBox)
                                      Dim click As MethodInfo = GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance)
                                      For Each c In {Tuple.Create("ab [页码] cd", 5), Tuple.Create("ab 页码] cd", 2)}
                                          t.Text = c.Item1
                                          t.Select(c.Item2, 0)
                                          click.Invoke(t, {EventArgs.Empty})
                                          sel.Add(t.SelectedText)
                                      Next
                                      CType(Ctl(f, "btnCancel"), Button).PerformClick()
                                  End Sub)
        frm.ShowExpressionDialog("", exp, conv)
        Assert.Equal({"[页码]", ""}, sel.ToArray())
        Assert.Equal(0, PrintTests.Popups)
    End Sub

    ''' <summary>Opens the expression editor on exp, adds 本页合计 of the field picked at the end, presses OK and returns the stored form.</summary>
    Private Shared Function AddPageSum(ByVal rtId As String, ByRef exp As String, ByVal fldId As Integer) As String
        Dim conv As String = "", frm As New PrintExpressionForm
        FilterDialogTests.OnForm(Function(f) f Is frm, Sub(f)
                                                          FilterDialogTests.OnForm(Function(x) TypeOf x Is ObtaTor.FieldPickerDialog, Sub(x)
                                                                                                                                 Dim tree As ControlLibrary.MyNewTree = CType(FieldTests.Member(x, "FieldTree"), ControlLibrary.MyNewTree)
                                                                                                                                 tree.CurrentNode = tree.GetNode(CStr(fldId))
                                                                                                                                 CType(FieldTests.Member(x, "OkButton"), Button).PerformClick()
                                                                                                                             End Sub)
                                                          Dim box As RichTextBox = CType(Ctl(f, "TextExp"), RichTextBox), bar As ToolStrip = CType(Ctl(f, "Toolbar1"), ToolStrip)
                                                          box.Select(box.TextLength, 0)
                                                          GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {New ToolStripItemClickedEventArgs(bar.Items("SumInPage"))})
                                                          CType(Ctl(f, "btnOk"), Button).PerformClick()
                                                      End Sub)
        Assert.Equal(DialogResult.OK, frm.ShowExpressionDialog(rtId, exp, conv))
        Return conv
    End Function

    <Fact>
    Public Sub PrintExp_APickedPageSumKeepsItsFieldWhenOpenedAgain()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As New ESRtTable With {.RtId = rtId, .Name = "L" & rtId, .Style = CESEnum_TabStyle.List}
        For Each f In {"Qty|B5", "Price|C5"}
            t.Fields.Add(New ESRtField With {.Name = f.Split("|"c)(0), .DataRng = f.Split("|"c)(1), .DataType = "数值", .InnerType = "decimal(18,2)", .BaseType = CESEnum_BaseType.cplNUMBER})
        Next
        Assert.True(FieldTests.Repo().Add(t))
        Dim exp As String = "Total:"
        AddPageSum(rtId, exp, t.Fields(0).Id)
        ' Opened again with the text it gave back, another field picked beside it.
        Assert.Equal("Total: [SumInPage(" & t.Fields(0).Id & ")] [SumInPage(" & t.Fields(1).Id & ")]", AddPageSum(rtId, exp, t.Fields(1).Id))
    End Sub

    ''' <summary>Opens the page setup on sheet 1 of a fresh propRoot, runs act, and returns the result.</summary>
    Private Shared Function PropSetup(ByVal props As String, ByVal act As Action(Of Form), ByRef root As XmlElement, Optional ByRef changed As Boolean = False) As DialogResult
        TestSession.SignIn()
        Dim d As New XmlDocument
        d.LoadXml("<Props><RT><Sheet sh=""1"" name=""S1"">" & props & "</Sheet></RT></Props>")
        root = d.DocumentElement
        Dim frm As New ObtaTor.PageSetupDialog
        PrintTests.WhenShown(frm, act)
        Return frm.ShowModal("0", "S1", "1", 2, root, CType(root.SelectSingleNode("RT/Sheet"), XmlElement), changed)
    End Function

    Private Shared Function Prop(ByVal root As XmlElement, ByVal name As String) As String
        Dim e As XmlElement = CType(root.SelectSingleNode("RT/Sheet[@sh='1']/Prop[@PropName='" & name & "']"), XmlElement)
        Return If(e Is Nothing, Nothing, e.GetAttribute("PropValue1"))
    End Function

    <Fact>
    Public Sub PropSetup_WritesSheetProps()
        Dim root As XmlElement = Nothing, changed As Boolean = True
        Dim r As DialogResult = PropSetup("<Prop PropType=""0"" PropName=""Orientation"" PropValue1=""1""/>", Sub(f)
                                CType(Ctl(f, "LandscapeRadio"), RadioButton).Checked = True
                                CType(Ctl(f, "MarginLeftBox"), TextBox).Text = "3.5"
                                CType(Ctl(f, "HeaderBox"), TextBox).Text = "1:2"
                                CType(Ctl(f, "RefreshHeightCheckBox"), CheckBox).Checked = True
                                CType(Ctl(f, "CustomWatermarkRadio"), RadioButton).Checked = True
                                CType(Ctl(f, "OkButton"), Button).PerformClick()
                            End Sub, root, changed)
        Assert.Equal(DialogResult.OK, r)
        Assert.False(changed)
        Assert.Equal("2", Prop(root, "Orientation"))
        Assert.Equal("100|0|0|0", Prop(root, "Margin"))
        Assert.Equal("1:2", Prop(root, "PageHeader"))
        Assert.Equal("1", Prop(root, "RefreshHeight"))
        Assert.Equal("1", Prop(root, "watermarkingenabled"))
    End Sub

    <Fact>
    Public Sub PropSetup_KeepsStoredExpressionRowOnOk()
        Dim root As XmlElement = Nothing
        Dim r As DialogResult = PropSetup("<Prop PropType=""1"" PropName=""0"" PropValue1=""1"" PropValue2=""Title"" DisplayValue=""A1""/>",
                                          Sub(f) CType(Ctl(f, "OkButton"), Button).PerformClick(), root)
        Assert.Equal(DialogResult.OK, r)
        Dim e As XmlElement = CType(root.SelectSingleNode("RT/Sheet[@sh='1']/Prop[@PropType='1']"), XmlElement)
        Assert.Equal("Title|A1", e?.GetAttribute("PropValue2") & "|" & e?.GetAttribute("DisplayValue"))
    End Sub

    <Fact>
    Public Sub PropSetup_TextWatermarkKeepsTheHostsDocument()
        Dim root As XmlElement = Nothing
        Dim r As DialogResult = PropSetup("<Prop PropName=""watermarkingenabled"" PropValue1=""1""/><WaterMarking word=""W""/>",
                                          Sub(f) CType(Ctl(f, "OkButton"), Button).PerformClick(), root)
        Assert.Equal(DialogResult.OK, r)
        Assert.Same(root, root.OwnerDocument.DocumentElement)
        Assert.Equal("W", CType(root.SelectSingleNode("RT/Sheet[@sh='1']/WaterMarking"), XmlElement)?.GetAttribute("word"))
    End Sub

    <Fact>
    Public Sub PropSetup_ShowsMarginsInCmAndPaperInMm()
        Dim root As XmlElement = Nothing, shown As String = ""
        PropSetup("<Prop PropName=""Margin"" PropValue1=""72|36|0|144""/><Prop PropName=""PaperName"" PropValue1=""A4""/>" &
                  "<Prop PropName=""PaperWidth"" PropValue1=""21000""/><Prop PropName=""PaperHeight"" PropValue1=""29700""/>",
                  Sub(f)
                      For Each n As String In {"MarginLeftBox", "MarginTopBox", "MarginRightBox", "MarginBottomBox", "PaperSizeBox", "PaperWidthBox", "PaperHeightBox"}
                          shown &= CType(Ctl(f, n), TextBox).Text & "|"
                      Next
                      CType(Ctl(f, "CancelButton"), Button).PerformClick()
                  End Sub, root)
        Assert.Equal("2.5|1.3|0|5|A4|210.00|297.00|", shown)
    End Sub

    <Fact>
    Public Sub PropSetup_OkKeepsTheStoredPaperAndFitToPages()
        Dim root As XmlElement = Nothing
        PropSetup("<Prop PropName=""PaperSize"" PropValue1=""9""/><Prop PropName=""PaperName"" PropValue1=""A4""/><Prop PropName=""PaperWidth"" PropValue1=""21000""/>" &
                  "<Prop PropName=""PaperHeight"" PropValue1=""29700""/><Prop PropName=""Zoom"" PropValue1=""0""/>" &
                  "<Prop PropName=""FitToPagesWide"" PropValue1=""1""/><Prop PropName=""FitToPagesTall"" PropValue1=""2""/>",
                  Sub(f) CType(Ctl(f, "OkButton"), Button).PerformClick(), root)
        Dim names As String() = {"PaperSize", "PaperName", "PaperWidth", "PaperHeight", "Zoom", "FitToPagesWide", "FitToPagesTall"}
        Assert.Equal({"9", "A4", "21000", "29700", "0", "1", "2"}, names.Select(Function(n) Prop(root, n)).ToArray())
    End Sub
End Class
