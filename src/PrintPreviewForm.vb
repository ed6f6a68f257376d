' Shows a print preview from XML strings. ShowPreview stores the options, file, RC, property and
' shape XML and the printer name in fields before showing the form, because the Load handler reads
' them. On Load, ctlPrinter1 receives these values, the esXls app mode and a root path made by
' deleting every "\Temp" from the login working directory (C:\Work\Temp becomes C:\Work), then
' KickOff starts it; On Error Resume Next skips a failing step and runs the rest. The control's
' OnExit closes the form; ShowPreview then returns DialogResult and copies the control's Printed
' flag to the ByRef argument.
Partial Friend Class PrintPreviewForm
    Dim cesFileXml As String
    Dim cesRcXml As String
    Dim cesPropXml As String
    Dim cesOptions As String
    Dim cesShapesXml As String
    Dim cesPrinterName As String

    Public Function ShowPreview(ByVal cesOptions As String, ByVal cesFileXml As String, ByVal cesRcXml As String, ByVal cesPropXml As String, ByVal cesShapesXml As String, Optional ByVal cesPrinterName As String = "", Optional ByRef Printed As Boolean = False) As DialogResult
        Me.cesOptions = cesOptions
        Me.cesFileXml = cesFileXml
        Me.cesRcXml = cesRcXml
        Me.cesPropXml = cesPropXml
        Me.cesShapesXml = cesShapesXml
        Me.cesPrinterName = cesPrinterName

        Me.ShowAndReturn()

        ShowPreview = Me.DialogResult

        Printed = Me.ctlPrinter1.Printed
    End Function

    Private Sub frmRun_Printer_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        On Error Resume Next

        With Me.ctlPrinter1
            .App = EsPrintPrapareApp.esXls
            .TpXml = Me.cesFileXml
            .RcXml = Me.cesRcXml
            .PropXml = Me.cesPropXml
            .Options = Me.cesOptions
            .ShapeXml = Me.cesShapesXml
            .PrinterName = Me.cesPrinterName
            .RootPath = SessionContext.ConnState.loginInfo.workDir.Replace("\Temp", "")
            .KickOff()
        End With
    End Sub

    ' 当PrintPrepareView控件触发OnExit事件的时候，关闭本窗体
    Private Sub ctlPrinter1_OnExit(ByVal sender As [Object], ByVal e As EventArgs) Handles ctlPrinter1.OnExit
        Me.Close()
    End Sub

End Class
