' Shows a modal dialog for naming, describing and saving a data filter through cDataFilterRepo.
' ShowAndReturn stores the caller's filter before ShowDialog, Load copies its name and description
' into the text boxes, and the OK handler validates the name, writes the fields back and saves.
' Only a successful save closes with OK, which returns the filter through the ByRef argument.
Option Compare Text
' esLibs
Imports ESCore

Namespace ObtaTor
''' <summary>
''' 保存数据项过滤窗口
''' </summary>
''' <remarks>
''' 命名规范: 保存数据共享查找
''' </remarks>
Public Class frmDat_SaveFilter
    Inherits ObtaTor.BaseDialogForm

#Region "私有过程"

    Private _filter As New CESType_DataFilter       '要保存的数据过滤器

#End Region

    ''' <summary>
    ''' 显示窗体并返回关闭状态
    ''' </summary>
    ''' <param name="dataFilter">数据项目过滤</param>
    ''' <returns>窗体返回状态</returns>
    Public Overloads Function ShowAndReturn(ByRef dataFilter As CESType_DataFilter) As System.Windows.Forms.DialogResult
        '
        ' 过滤器
        '
        _filter = dataFilter
        '
        ' 调用窗体
        '
        Me.ShowDialog()
        '
        ' 返回对话框Result
        '
        Dim ReturnResult As DialogResult = Me.DialogResult
        ' Only OK hands the edited filter back, so Cancel leaves the caller's variable as passed.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            dataFilter = _filter
        End If
        Return ReturnResult
    End Function

    ''' <summary>
    ''' "取消"按钮单击
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' “确定”按钮单击
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        '首先，检测名称是否已重复
        Dim cDataFilter As New cDataFilterRepo
        cDataFilter.Connect(SessionContext.ConnState, "", "")
        ' Errors below, including the blank and duplicate name checks, go to raise_err.
        On Error GoTo raise_err
        If Trim(txtName.Text) = "" Then
            txtName.Select()
            '
            ' 保存数据共享查找
            '
            ErrorControl.RaiseError(27546, Me.Text)
        End If
        '
        ' 保存数据共享查找
        '
        If cDataFilter.ExistsName(_filter.DfId, Trim(txtName.Text)) Then
            txtName.Select()
            '
            ' 保存数据共享查找
            '
            ErrorControl.RaiseError(27545, Me.Text, Trim(txtName.Text))
        ElseIf cDataFilter.ErrNumber <> 0 Then
            Err.Raise(cDataFilter.ErrNumber, , cDataFilter.ErrDescription)
        End If
        '
        ' 填写数据
        '
        With _filter
            ' The checks use the trimmed name, but the untrimmed text is stored.
            .FilterName = txtName.Text
            .FilterDesc = txtDesc.Text
            .DataType = 0
        End With
        If Not cDataFilter.SetDataFilter(_filter) Then
            Err.Raise(cDataFilter.ErrNumber, , cDataFilter.ErrDescription)
        End If
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
1:      cDataFilter = Nothing
        Exit Sub
raise_err:
        ErrorControl.EchoError(Err.Number, Err.Description, "", True, 0)
        ' Resuming at label 1 skips setting OK and closing, so the dialog stays open for
        ' correction.
        Resume 1
    End Sub

    ''' <summary>
    ''' ShowAndReturn must set _filter before ShowDialog for these boxes to show its values.
    ''' </summary>
    Private Sub frmDat_SaveFilter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        With _filter
            txtName.Text = .FilterName
            txtDesc.Text = .FilterDesc
        End With

    End Sub
End Class
End Namespace
