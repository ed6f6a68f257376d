' Shows a modal dialog that loads the auto-numbering record for one type and field. It lists each
' existing prefix with its highest used number and the first code that would be issued next.
' ShowInitDialog stores the caller's type and field text before showing the form, because the Load
' handler reads them to query the repository. FormInit builds the grid columns before LoadData
' fills the rows. The loaded record goes back through the ByRef argument only when the dialog
' closes with OK.
Option Compare Text

Imports ESCore3_x64
Imports EsBarcode_x64
Imports ESPrinter3_x64
Imports ClESRule_x64
Imports ESIDCardReader_x64
Imports ESSignPad_x64
Imports CLDBCommon_x64

Friend Class InitAutoIdDialog
    Inherits ObtaTor.BaseDialogForm

    Dim esTpNm As String
    Dim esFldNm As String

    Dim ESStdAutoIdRepoship_P4 As New ESStdAutoIdRepo
    Dim esAutoId As ESStdAutoId
    ''' <summary>
    ''' oSt is left unchanged unless the result is OK, so callers should check the returned
    ''' DialogResult before using it.
    ''' </summary>
    Public Function ShowInitDialog(esTpNm_00W0 As String, esFldNm_00W0 As String, ByRef oSt As ESStdAutoId) As DialogResult


        esTpNm = esTpNm_00W0
        esFldNm = esFldNm_00W0
        ' ShowDialog blocks until the form closes, and Load runs inside it, which is why both
        ' fields must be assigned first.
        ShowInitDialog = ShowDialog()
        If ShowInitDialog = Windows.Forms.DialogResult.OK Then
            oSt = esAutoId
        End If

    End Function


    Private Sub cmdCancle_Click(sender As Object, e As EventArgs) Handles cmdCancle.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        Try

            ' Setting DialogResult before Close lets ShowInitDialog see OK and copy esAutoId to
            ' the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception

            Call ObtaTor.ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

    End Sub

#Region "数据加载"

    Private Sub frmFillOrder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Columns must exist before LoadData sets RowCount and calls SetRow.
            Call FormInit()
            Call LoadData()
        Catch ex As Exception
            Call ObtaTor.ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

    End Sub

    Private Sub LoadData()
        Try

            With ESStdAutoIdRepoship_P4
                .Connect(SessionContext.ConnState, "", "")
                ' CInt throws on non-numeric text; the Catch below reports it and the grid stays
                ' empty.
                esAutoId = .GetOne(CInt(esTpNm))
                If (esAutoId Is Nothing) Then
                    Throw New Exception(.ErrDescription)
                End If

                ' Fills esAutoId.IdRecs with the per-prefix maximum numbers for this field; False
                ' raises the repository's own error text.
                If Not ESStdAutoIdRepoship_P4.GetMaxNumFromFldValue(esAutoId, CInt(esFldNm), CInt(esTpNm)) Then
                    Throw New Exception(.ErrDescription)
                End If


                ' With no records the grid keeps its headers and no rows, and OK still returns the
                ' record.
                If esAutoId.IdRecs Is Nothing OrElse esAutoId.IdRecs.Count <= 0 Then
                    '没有任何的初始的自动编号
                    Exit Sub

                End If

                Dim esCnt = esAutoId.IdRecs.Count

                grd.RowCount = esCnt
                Dim idObj As CESType_IdRec
                For rI As Integer = 0 To esCnt - 1
                    idObj = esAutoId.IdRecs(rI)

                    ' The third cell joins prefix, next number text and postfix, e.g. "A" & "0005"
                    ' & "" gives "A0005".
                    grd.SetRow(rI,
                               idObj.Prefix, idObj.MaxNumTxt,
                                idObj.Prefix & idObj.NextNumTxt & idObj.Postfix)

                Next


            End With

        Catch ex As Exception
            Call ObtaTor.ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

    End Sub

    '控件属性和显示初始化
    Private Sub FormInit()

        With grd
            .ClearCols()
            ' Column order must match the SetRow argument order in LoadData.
            .AddCol(DpiScaler.LocalizeText("R60202", "现有编号前缀"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esgcText, ControlLibrary.MyGrid.CESEnum_GridColDataType.esgdText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R60203", "已使用的最大号"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esgcText, ControlLibrary.MyGrid.CESEnum_GridColDataType.esgdText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R60204", "新编号起始号"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esgcText, ControlLibrary.MyGrid.CESEnum_GridColDataType.esgdText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)


        End With
    End Sub

#End Region


End Class
