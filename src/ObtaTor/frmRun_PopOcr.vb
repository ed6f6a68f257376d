' Lets the user pick an invoice file, run it through cloud OCR and view the recognised fields and
' line items in two grids. ShowAndReturn must store the OCR definition before the dialog opens,
' because the Load handler reads it to set the caption and build the grids. Load also reads the
' cloud credentials from the stored system settings. Recognition sends the chosen file to
' VatInvoiceOCRHelper and passes the result to ShowVatInvoice. Only OCR type T0 is handled; any
' other type leaves both grids empty and makes recognition do nothing.
Option Compare Text
Imports ESCore
Imports CLDBCommon
Imports ExcelAlgorithm
Imports ControlLibrary

Namespace ObtaTor
Public Class frmRun_PopOcr
    Inherits BaseDialogForm

    ''' <summary>
    ''' Set only by the browse button; until then it is Nothing, which VB treats as equal to "".
    ''' </summary>
    Dim FilePath As String
    Dim tencentCloudKey As String
    Dim tencentCloudId As String
    Dim ocrHelper As VatInvoiceOCRHelper
    Dim orcInfo As OCRInfo
    Dim ocr As ESStdOCR

    Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub

    ''' <summary>
    ''' Assigns ocr before ShowDialog so that the Load handler finds it already set.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByVal ocr As ESStdOCR) As DialogResult
        Me.ocr = ocr
        ShowDialog()
        Return Me.DialogResult
    End Function
    Private Sub btnFile_Click(sender As Object, e As EventArgs) Handles BrowseButton.Click
        If InvoiceFileChooser.ShowDialog = Windows.Forms.DialogResult.OK Then
            FilePath = InvoiceFileChooser.FileName
            FilePathBox.Text = InvoiceFileChooser.FileName
        End If
    End Sub

    Private Sub RecognizeButton_Click(sender As Object, e As EventArgs) Handles RecognizeButton.Click
        ' Also catches credentials that stay Nothing when the Load handler failed before reading
        ' them, since Nothing compares equal to "".
        If tencentCloudKey = "" Or tencentCloudId = "" Then
            ErrorControl.EchoError(-1, DpiScaler.LocalizeText("R85209", "请在系统管理当中设置腾讯云密钥。"), "", True, 0)
            Exit Sub
        End If
        ' With no file chosen, returns without a message.
        If FilePath = "" Then Exit Sub
        Select Case ocr.OCRType
            Case CESEnum_OCRType.T0
                ' Built again on each click with the credentials read at load time.
                ocrHelper = New VatInvoiceOCRHelper(tencentCloudId, tencentCloudKey)
                ' The True flag goes to any name whose lowercased text ends in "pdf", so "a.PDF"
                ' takes it as well.
                If FilePath.ToLower.EndsWith("pdf") Then
                    orcInfo = ocrHelper.ReadVatInvoiceOCR(FilePath, True, 1)
                Else
                    orcInfo = ocrHelper.ReadVatInvoiceOCR(FilePath, False, 1)
                End If
                ' A non-empty Error means failure, and the grids keep their previous contents.
                If orcInfo.Error <> "" Then
                    ErrorControl.EchoError(-1, orcInfo.Error, Me.Text, True, 0)
                    Exit Sub
                End If
                ShowVatInvoice(orcInfo)
        End Select
    End Sub

    ''' <summary>
    ''' Main-grid rows whose key is missing from Infos keep the value from an earlier run, because
    ''' only matched rows are written. Detail rows are rebuilt, with nine values in a fixed order,
    ''' and always return True.
    ''' </summary>
    Private Function ShowVatInvoice(info As OCRInfo) As Boolean
        For Each item As KeyValuePair(Of String, String) In info.Infos
            With MainResultGrid
                ' When no row is found, -1 comes back and the item is skipped.
                Dim row As Integer = .FindRow(1, item.Key, 0)
                If row <> -1 Then
                    .Rows(row).Cells(1).Value = item.Value
                End If
            End With
        Next
        DetailResultGrid.Rows.Clear()
        For Each item As VatInvoiceItem In info.Items
            DetailResultGrid.Rows.Add(item.LineNo, item.Name, item.Spec, item.Unit, item.Quantity,
                               item.UnitPrice, item.AmountWithoutTax, item.TaxRate, item.TaxAmount)
        Next
        Return True
    End Function

    Private Sub frmRun_PopOcr_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failure below shows the error and leaves the sub, so the remaining steps are
        ' skipped.
        On Error GoTo Err_Renamed
        Dim tHome As New ESHomeRepo
        tHome.Connect(SessionContext.ConnState, "", "")
        Dim home As ESHome = tHome.GetOne(True, False)
        tencentCloudId = home.TencentCloudId
        tencentCloudKey = home.TencentCloudKey
        ' This caption is also used as the title of the recognition error message.
        Me.Text = ocr.OCRName
        InitGrid()
Exit_Renamed:
        Exit Sub
Err_Renamed:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume Exit_Renamed
    End Sub
    Private Sub InitGrid()
        Select Case ocr.OCRType
            Case CESEnum_OCRType.T0
                With MainResultGrid
                    .ClearCols()
                    .AddCol(DpiScaler.LocalizeText("R85207", "发票字段"), 160, MyGrid.CESEnum_GridColEditStyle.Normal, _
                   MyGrid.CESEnum_GridColDataType.String, System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter, -1, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, False, True, False, "", System.Windows.Forms.DataGridViewImageCellLayout.Normal, False, 0)
                    .AddCol(DpiScaler.LocalizeText("R85208", "内容"), 210, MyGrid.CESEnum_GridColEditStyle.Normal, _
                   MyGrid.CESEnum_GridColDataType.String, System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter, -1, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, False, True, False, "", System.Windows.Forms.DataGridViewImageCellLayout.Normal, False, 0)
                    ' Zero width keeps the part id in the row without showing it.
                    .AddCol("PartId", 0, MyGrid.CESEnum_GridColEditStyle.Normal, _
                   MyGrid.CESEnum_GridColDataType.String, System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter, -1, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, False, True, False, "", System.Windows.Forms.DataGridViewImageCellLayout.Normal, False, 0)
                End With
                With DetailResultGrid
                    .ClearCols()
                End With
                For iField As Integer = 0 To ocr.ResultParts.Count - 1
                    Dim part As ESOCRPart = ocr.ResultParts(iField)
                    ' Parts with PartType 0 become rows of the main grid, and all other parts
                    ' become detail columns in ResultParts order.
                    If part.PartType = 0 Then '明显字段
                        ' Adds one row and fills that new last row; two header parts, for example,
                        ' fill rows 0 and 1.
                        MainResultGrid.RowCount += 1
                        MainResultGrid.SetRow(MainResultGrid.RowCount - 1, part.PartName, "", part.PartId)
                        Continue For
                    Else
                        DetailResultGrid.AddCol(VatInvoiceOCRHelper.VatDetialTrans(part.PartName), 70, MyGrid.CESEnum_GridColEditStyle.Normal, _
                   MyGrid.CESEnum_GridColDataType.String, System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter, -1, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, False, True, False, "", System.Windows.Forms.DataGridViewImageCellLayout.Normal, False, 0)
                        Continue For
                    End If
                Next

        End Select

    End Sub

End Class
End Namespace
