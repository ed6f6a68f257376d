' Modal dialog for editing a text. ShowAndReturn stores the incoming string and the Load handler
' places it in SourceTextBox. The parse button copies the box back to _str, sets OK and closes the
' dialog. The caller's ByRef variable is overwritten only when the result is OK.
Namespace ExcelUI
Public Class frmAdm_WebApiParse
    Private _str As String = ""

    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub

    Private Sub frmAdm_WebApiParse_SetData(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetData()
    End Sub

    Private Sub SetData()
        SourceTextBox.Text = _str
    End Sub

    Public Overloads Function ShowAndReturn(ByRef paramStr As String) As System.Windows.Forms.DialogResult
        _str = paramStr
        Me.ShowDialog()
        Dim rst = Me.DialogResult
        If rst = Windows.Forms.DialogResult.OK Then
            paramStr = _str

        End If
        Return rst
    End Function

    Private Sub btnParse_Click(sender As System.Object, e As System.EventArgs) Handles btnParse.Click
        _str = SourceTextBox.Text
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
End Namespace
