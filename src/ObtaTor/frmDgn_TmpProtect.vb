' Modal dialog that lists a template's worksheets, each with a protect checkbox, and saves the
' user's choices. ShowAndReturn stores the template id before showing the form. The Load handler
' then builds a two-column grid and adds one row per sheet fetched from the repository. On OK,
' each checkbox is written back to its sheet, an overall protection type is derived and saved, and
' the form closes with OK. Only then does the caller receive that type through the ByRef argument.
Option Strict Off
Option Explicit On

Imports ESCORE3
Imports CLDBCOMMON
Imports ControlLibrary.MyGrid


Namespace ObtaTor
Public Class frmDgn_TmpProtect

#Region "类属性"
    ''' <summary>
    ''' Template id; it must be set before the form loads, because LoadData reads it.
    ''' </summary>
    Private m_RtId As String

#End Region

#Region "类成员"
    Private m_Tmp As New cTmp
    Private m_TmpRepo As New cTmpRepo
    ''' <summary>
    ''' Overall protection type, computed in btnOK_Click and handed to the caller only on OK.
    ''' </summary>
    Private m_PrtTp As CESEnum_ProtectType

#End Region

#Region "属性"

#End Region

#Region "方法"

#End Region


    ''' <summary>
    ''' 显示本窗体并且返回窗体退出码
    ''' </summary>
    Public Shadows Function ShowAndReturn(ByVal rtId As String, ByRef prtType As CESEnum_ProtectType) As DialogResult
        Dim mf_ExitCode As DialogResult

        ' Assigned before ShowDialog because ShowDialog raises Load, which calls LoadData with
        ' this id.
        m_RtId = rtId

        '打开窗体模态显示
        mf_ExitCode = Me.ShowDialog

        ' On Cancel, prtType keeps whatever value the caller passed in.
        If mf_ExitCode = DialogResult.OK Then
            prtType = m_PrtTp
        End If

        Return mf_ExitCode

    End Function

    Private Sub frmProtectTmp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InitGrid()
        LoadData()

    End Sub


    Private Sub InitGrid()
        With grdProtect
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R58302", "工作表名称"), 150, CESEnum_GridColEditStyle.STATIC, CESEnum_GridColDataType.STRING, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R58303", "保护"), 100, CESEnum_GridColEditStyle.CHECK_BOX, CESEnum_GridColDataType.STRING, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        End With

    End Sub

    Private Sub LoadData()
        Dim l_Iter As Integer

        m_TmpRepo.Connect(SessionContext.ConnState, "", "")
        m_Tmp.RtId = m_RtId
        If Not m_TmpRepo.GetSheets(m_Tmp) Then
            ErrorControl.EchoError(m_TmpRepo, 0)
        End If

        '模板有几个sheet表，就有几行
        For l_Iter = 0 To m_Tmp.Sheets.Count - 1
            ' Rows.Add returns the new row's index; the second cell holds IfProtect, which drives
            ' the checkbox.
            grdProtect.Rows(grdProtect.Rows.Add(m_Tmp.Sheets.Item(l_Iter).Name, m_Tmp.Sheets.Item(l_Iter).IfProtect)).Tag = l_Iter
        Next

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        '设置返回窗体码，关闭窗体，由调用者窗体进行善后处理
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim l_Iter As Integer
        Dim l_ProtectCount As Integer
        Dim l_IfProtect As Integer

        l_ProtectCount = 0


        '查询grid中被勾选的工作表个数，保存到变量m_tmp中
        For l_Iter = 0 To grdProtect.RowCount - 1
            ' A checked cell maps to 1 and an unchecked one to 0, so the running sum counts
            ' checked sheets.
            l_IfProtect = IIf(grdProtect.Rows(l_Iter).Cells(1).Value, 1, 0)
            ' Each grid row is written back to the sheet whose index was stored in its Tag in
            ' LoadData, so the grid may be sorted.
            m_Tmp.Sheets.Item(CInt(grdProtect.Rows(l_Iter).Tag)).IfProtect = l_IfProtect
            l_ProtectCount += l_IfProtect
        Next

        '根据被勾选的工作表个数计算选中状态并保存
        Select Case l_ProtectCount
            ' With 3 rows, 0 checked gives NO_PROTECT, 3 gives FULL_PROTECT, and 1 or 2 gives
            ' PART_PROTECT. With no rows, the count is 0 and Case 0 wins.
            Case 0
                m_PrtTp = CESEnum_ProtectType.NO_PROTECT
            Case grdProtect.RowCount
                m_PrtTp = CESEnum_ProtectType.FULL_PROTECT
            Case Else
                m_PrtTp = CESEnum_ProtectType.PART_PROTECT
        End Select
        m_Tmp.Prop.ProtectType = m_PrtTp
        
        '保存模板信息
        If Not m_TmpRepo.UpdateSheetsProtect(m_Tmp) Then
            ' A failed save leaves DialogResult unset and the form open, so the user can retry or
            ' cancel.
            ErrorControl.EchoError(m_TmpRepo, 0)
            Exit Sub
        Else
            '设置返回窗体码，关闭窗体，由调用者窗体进行善后处理
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If


    End Sub
End Class
End Namespace
