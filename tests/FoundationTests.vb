Imports ESCore3

''' <summary>The leaf rules the dialogs rest on: list helpers, name and cell-address checks, formats, Settings.xml, texts.</summary>
Public Class FoundationTests
    <Fact>
    Public Sub ListHelpersMatchWholeItemsIgnoringCase()
        Dim lst As String = "a,b"
        PubFunc.AppItemToList("B", lst)
        PubFunc.AppItemToList("c", lst)
        Assert.Equal("a,b,c", lst)
        Assert.False(PubFunc.ItemExists("ab", "abc,d"))
        Assert.Equal("a,c", PubFunc.SetMinus("a,b,c", "B"))
        Assert.Equal("a,c", PubFunc.RemoveItemFromList("b", lst))
    End Sub

    <Fact>
    Public Sub ObjectNamesRefuseBadCharsLeadingDigitsAndReservedWords()
        Dim err As String = ""
        Assert.True(ObtaTor.ValidFunc.Valid_ObjName("订单_A", err))
        Assert.False(ObtaTor.ValidFunc.Valid_ObjName("1订单", err))
        Assert.False(ObtaTor.ValidFunc.Valid_ObjName("a.b", err))
        err = ""
        Assert.False(ObtaTor.ValidFunc.Valid_ObjName("Select", err))
        Assert.Contains("Select", err)
    End Sub

    <Fact>
    Public Sub CellAddressesParseOrderAndOverlap()
        Dim r1, c1, r2, c2 As Integer
        Assert.True(CellAddressHelper.TryParseRange("C10:$A$2", r1, c1, r2, c2))
        Assert.Equal({2, 1, 10, 3}, {r1, c1, r2, c2})
        Assert.Equal("AZ", CellAddressHelper.NumberToColumn(52))
        Assert.Equal(702, CellAddressHelper.ColumnToNumber("zz"))
        Assert.True(CellAddressHelper.IsWithinRange("A1:B5", "B3:C9"))
        Assert.False(CellAddressHelper.IsWithinRange("A1:A10", "B2:C3"))
        Assert.False(CellAddressHelper.TryParseCell("A0", r1, c1))
    End Sub

    <Fact>
    Public Sub CellFormatSamplesFollowTheStyle()
        Dim saved = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        Try
            Dim color As Drawing.Color = Drawing.Color.Empty
            Assert.Equal("(1,234.12)", CellFormats.FormatNumber(CellFormats.NumberFormat.Format3, True, 2, color))
            Assert.Equal(Drawing.Color.Red, color)
            Assert.Equal("-1234", CellFormats.FormatNumber(CellFormats.NumberFormat.Format1, False, 0, color))
            Assert.Equal("14-Mar-01", CellFormats.FormatDate(CellFormats.DateFormat.Format5))
            Assert.Equal("下午 1:30", CellFormats.FormatTime(CellFormats.TimeFormat.Format7))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = saved
        End Try
    End Sub

    <Fact>
    Public Sub CellFormatNumberSampleKeepsItsDecimalsInACommaDecimalCulture()
        Dim saved = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Assert.Equal("-1.234,12", CellFormats.FormatNumber(CellFormats.NumberFormat.Format1, True, 2, Drawing.Color.Empty))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = saved
        End Try
    End Sub

    <Fact>
    Public Sub SettingsXmlKeepsPrinterFilterAndFormLayoutPerUser()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "obtator" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        IO.File.WriteAllText(IO.Path.Combine(dir, "Settings.xml"), "<Settings/>")
        Dim savedConn = SessionContext.ConnState
        Try
            SessionContext.ConnState = New CESTypeConnState With {.server = "localhost"}
            SessionContext.ConnState.loginInfo.userId = 7
            ObtaTor.SettingXmlHelper.SetAppPath(dir)
            ObtaTor.SettingXmlHelper.SetPrinterSetting("RT1", "Printer A")
            ObtaTor.SettingXmlHelper.SavePageFilter("F1", True)
            Assert.Equal("Printer A", ObtaTor.SettingXmlHelper.GetPrinterSetting("RT1"))
            Assert.True(ObtaTor.SettingXmlHelper.GetPageFilter("F1"))
            Assert.False(ObtaTor.SettingXmlHelper.GetPageFilter("F2"))
            Using f As New ObtaTor.BaseDialogForm With {.Name = "frmTest", .StartPosition = FormStartPosition.Manual}
                f.SetBounds(40, 50, 300, 200)
                ObtaTor.SettingXmlHelper.SaveFormSettingsXml(f, "RT1")
            End Using
            Using g As New ObtaTor.BaseDialogForm With {.Name = "frmTest", .StartPosition = FormStartPosition.Manual}
                Assert.True(ObtaTor.SettingXmlHelper.LoadFormSettingsXml(g, "RT1"))
                Assert.Equal(New Drawing.Rectangle(40, 50, 300, 200), g.Bounds)
            End Using
            SessionContext.ConnState.loginInfo.userId = 8
            Assert.Equal("", ObtaTor.SettingXmlHelper.GetPrinterSetting("RT1"))
        Finally
            SessionContext.ConnState = savedConn
            ObtaTor.SettingXmlHelper.SetAppPath(Windows.Forms.Application.StartupPath)
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub CompressImageUnderTheLimitWritesTheTarget()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "obtator" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Try
            Dim src As String = IO.Path.Combine(dir, "a.png"), dst As String = IO.Path.Combine(dir, "b.png")
            Using bmp As New Drawing.Bitmap(4, 4)
                bmp.Save(src, Drawing.Imaging.ImageFormat.Png)
            End Using
            Assert.True(PubFunc.CompressImage(src, dst, "1M"))
            Assert.Equal(IO.File.ReadAllBytes(src), IO.File.ReadAllBytes(dst))
        Finally
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub TextsComeFromTheStringTableOrFallBackToTheDefault()
        Assert.Equal("zh-CN", DpiScaler.LocalizeText("1000"))
        Assert.Equal("默认", DpiScaler.LocalizeText("R999999", "默认"))
        Assert.Equal("默认", DpiScaler.LocalizeText("", "默认"))
        Assert.False(ObtaTor.ResourceExternal.IsEn())
        ' An ordinary error is not taken for a lost connection (which would log the user out).
        Assert.False(ObtaTor.ErrorControl.CheckConnClose_("Duplicate entry 'x' for key 'PRIMARY'"))
        Assert.True(ObtaTor.ErrorControl.CheckConnClose_("Connection must be Open; current state is Closed"))
    End Sub
End Class
