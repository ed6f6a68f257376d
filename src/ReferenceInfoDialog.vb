' Shows a modal dialog that lists cross-table reference records for one query code, either in one
' direction or the other depending on a flag. ShowReferences stores the code, the direction flag
' and the object name in fields, then calls ShowDialog. The Load handler reads those fields. It
' restores the saved form settings, builds the title, sets up four grid columns and fills one row
' per recordset row. Closing the form saves the settings again.
Imports ObtaTor

Partial Class ReferenceInfoDialog

#Region "窗体对外接口"

    ''' <summary>
    ''' 弹出表间引用对话框
    ''' </summary>
    ''' <param name="prmCode">查询码</param>
    ''' <param name="prmIsRef">是被引用还是引用</param>
    Public Function ShowReferences(ByVal prmCode As String, ByVal prmIsRef As Boolean, ByVal prmObjName As String) As DialogResult
        ' These fields must be set before ShowDialog, because the Load handler runs inside that
        ' call and reads them.
        m_Code = prmCode
        m_IsRef = prmIsRef
        m_ObjName = prmObjName
        Return ShowDialog()
    End Function

#End Region

#Region "变量定义"

    Private m_Code As String
    Private m_IsRef As Boolean
    Private m_ObjName As String

#End Region

#Region "窗体事件"

    Private Sub ReferenceInfoDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error GoTo ErrorHandler

        Call SettingXmlHelper.LoadFormSettingsXml(Me, "", 0)
        ' The resource key is R35990 when m_IsRef is True and R35991 otherwise; the localized text
        ' goes to GetErrMsg along with m_ObjName.
        Me.Text = ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R" & CStr(35990 + IIf(m_IsRef, 0, 1))), m_ObjName)
        Call InitGrid()

        Dim rs As CLDBCommon.IESRecordset
        rs = SessionContext.Esm.getRefInfo(m_Code, m_IsRef)

        ' Esm reports failure through ErrNumber instead of throwing, so the error is raised here
        ' to reach ErrorHandler and skip filling the grid.
        If SessionContext.Esm.ErrNumber <> 0 Then
            Err.Raise(SessionContext.Esm.ErrNumber, , SessionContext.Esm.ErrDescription)
        End If

        ' Row count is set first so SetRow can write by index, while MoveNext keeps the recordset
        ' in step with i.
        grdRef.RowCount = rs.rowCount
        Dim i As Integer
        For i = 0 To rs.rowCount - 1
            grdRef.SetRow(i, rs.fields("refTypeName", ""), rs.fields("rtName", ""), rs.fields("objName", ""), rs.fields("UserName", ""))
            rs.MoveNext()
        Next

ExitPoint:
        rs = Nothing

        Exit Sub
ErrorHandler:
        ' The error is shown under the dialog title, then Resume ExitPoint runs the cleanup before
        ' leaving.
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume ExitPoint
    End Sub

    Private Sub ReferenceInfoDialog_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        Call SettingXmlHelper.SaveFormSettingsXml(Me, "", 0)
    End Sub

#End Region

#Region "函数定义"
    Private Sub InitGrid()
        With grdRef
            .ClearCols()

            .AddCol(DpiScaler.LocalizeText("R35987"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.TextBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35988"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.TextBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35989"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.TextBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R60047", "创建者"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.TextBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .RowCount = 0
        End With
        ' The search box is bound to the grid only after the columns exist.
        SearchBox.Grid = grdRef
    End Sub
#End Region

End Class
