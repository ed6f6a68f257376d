Imports System.Reflection

''' <summary>
''' The print jobs through their forms' entries (pre-print options, print preview through the
''' print engine stand-in), closed with their own buttons.
''' </summary>
Public Class PrintTests

    Friend Shared Function Ctl(ByVal o As Object, ByVal name As String) As Object
        Return o.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).GetValue(o, Nothing)
    End Function

    ''' <summary>Messages closed by WhenShown.</summary>
    Friend Shared Popups As Integer

    ''' <summary>Runs act once the dialog is up (messages it raises are closed), then lets its entry return.</summary>
    Friend Shared Sub WhenShown(ByVal frm As Form, ByVal act As Action(Of Form))
        Dim done As Boolean
        Dim closer As New Timer With {.Interval = 200}, runner As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    If frm.IsDisposed OrElse (done AndAlso Not frm.Visible) Then closer.Stop() : Exit Sub
                                    Dim top As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                    If top IsNot frm AndAlso frm.Visible Then Popups += 1 : top.Close()
                                End Sub
        AddHandler runner.Tick, Sub()
                                    If Not frm.Visible OrElse Application.OpenForms(Application.OpenForms.Count - 1) IsNot frm Then Exit Sub
                                    runner.Stop()
                                    done = True
                                    act(frm)
                                End Sub
        closer.Start()
        runner.Start()
    End Sub

    <Fact>
    Public Sub PrePrint_ReturnsOptionsAndRefusesEndBeforeStart()
        Dim opts As String = "keep", stayed As Boolean
        Dim frm As New frmRun_PrePrint
        WhenShown(frm, Sub(f)
                           CType(Ctl(f, "TextCopies"), NumericUpDown).Value = 2
                           CType(Ctl(f, "OptionRange_Page"), RadioButton).Checked = True
                           CType(Ctl(f, "TextRangeStart"), NumericUpDown).Value = 5
                           CType(Ctl(f, "TextRangeEnd"), NumericUpDown).Value = 3
                           CType(Ctl(f, "cmdPrint"), Button).PerformClick()
                           stayed = f.Visible
                           CType(Ctl(f, "TextRangeStart"), NumericUpDown).Value = 3
                           CType(Ctl(f, "TextRangeEnd"), NumericUpDown).Value = 5
                           CType(Ctl(f, "OptionTarget_Sel"), RadioButton).Checked = True
                           CType(Ctl(f, "cmdPrint"), Button).PerformClick()
                       End Sub)
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(opts))
        Assert.True(stayed)
        Assert.Equal("2,3-5,1|1", opts)
    End Sub

    <Fact>
    Public Sub CasePrint_PreviewsWhatItIsHandedAndPrints()
        TestSession.SignIn()
        Dim printed As Boolean = True, pages As Integer
        Dim frm As New PrintPreviewForm
        WhenShown(frm, Sub(f)
                           Dim p As ESPrinter3.ctlPrinter = f.Controls.OfType(Of ESPrinter3.ctlPrinter)().Single()
                           pages = p.PageCount
                           CType(p.Controls("bar"), ToolStrip).Items("btnClose").PerformClick()
                       End Sub)
        frm.ShowPreview("1,0,0|1", "<Sheet name='S1'><C r='1' c='1'>Hello</C></Sheet>", "<Rc/>", "<Props/>", "", "", printed)
        ' With no printer installed the preview stays up and nothing is printed.
        Assert.Equal(Drawing.Printing.PrinterSettings.InstalledPrinters.Count > 0, printed)
        If Not printed Then Assert.Equal(1, pages)
    End Sub
End Class
