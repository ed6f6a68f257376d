' Lets the user pick, create, copy or delete saved data queries for one report, filter type and
' tId, then hands the chosen query back to the caller. The caller runs ShowAndReturn, which stores
' those keys before the modal dialog opens. The Load event then builds the grid columns, and
' LoadDataFilters fills the grid from the repository. The field mDf carries the selected filter
' between handlers: New blanks it, Edit takes the current row, and Save As saves a copy.
' ShowAndReturn hands mDf back only when the dialog ends with OK, and every change to the list
' goes back through LoadDataFilters.
Option Compare Text

Imports ESBase.Basic
Imports ESBase.DataBase

Namespace ObtaTor
Public Class frmDat_ManageFilters : Inherits BaseDialogForm
#Region "私有变量定义"
    '数据查询类型
    Private mTp As CesEnum_FilterType
    '所属报表ID
    Private mRtId As String
    '所属托管地ID
    Private mTId As Integer
    'DataFilter信息
    Private mDf As CESType_DataFilter
    'DataFilters集合
    Private mDfs As ESDataFilters
    'DataFilter持久对象
    Private mDfRepo As cDataFilterRepo
#End Region

#Region "构造函数等"
    ''' <summary>
    ''' Creates the working filter and the repository, then connects the repository with the
    ''' session's connection state, so queries can run as soon as the form loads.
    ''' </summary>
    Public Sub New()
        mDf = New CESType_DataFilter
        mDfRepo = New cDataFilterRepo
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        mDfs = New ESDataFilters
        mDfRepo.Connect(SessionContext.ConnState, "", "")
    End Sub

    ''' <summary>
    ''' The keys must be stored before ShowDialog because the Load handler queries with them. On
    ''' Cancel, or on any close without OK, dataFilter keeps whatever the caller passed in.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByVal rtId As String, ByVal tp As CesEnum_FilterType,
                                  ByVal tId As Integer, ByRef dataFilter As CESType_DataFilter) As Windows.Forms.DialogResult
        Me.mTp = tp
        Me.mRtId = rtId
        Me.mTId = tId
        Dim dr As Windows.Forms.DialogResult
        dr = Me.ShowDialog()
        If Me.DialogResult = DialogResult.OK Then
            dataFilter = mDf
        End If
        Return dr
    End Function

#End Region

    Private Sub btnSaveAs_Click(sender As Object, e As EventArgs) Handles btnSaveAs.Click
        If grd.RowCount = 0 OrElse grd.CurrentRow Is Nothing Then
            Exit Sub
        End If
        ' Copies the filter whose key is the current row's column 1 text, which is the name
        ' written by SetRow. Clearing DfId and FilterName below makes the save dialog treat it as
        ' a new filter rather than overwrite the source.
        mDf = mDfs(grd.Text(1)).Clone()

        With mDf
            .DfId = 0
            .FilterName = ""
        End With

        ' If the dialog returns False, the list is left untouched. On success the list is
        ' reloaded, and if the dialog gave the copy a DfId, that row becomes current.
        If Not CMControl.ShowSaveFilterDialog(mDf) Then
            Exit Sub
        End If

        LoadDataFilters()
    End Sub

#Region "方法和函数"

    Private Sub LoadDataFilters()
        ' Any error, including a Nothing result from GetAll, jumps to except and is shown through
        ' EchoError, so the grid may stay empty.
        On Error GoTo except
        ' Clearing first keeps rows from an earlier load from surviving.
        grd.RowCount = 0

        mDfs = mDfRepo.GetAll(SessionContext.User.Id, mRtId,
                              mTp, 0, mTId, True, 0)
        If mDfs Is Nothing Then
            Err.Raise(mDfRepo.ErrNumber, , mDfRepo.ErrDescription)
        End If

        Dim rCount As Integer = mDfs.Count
        Dim df As CESType_DataFilter

        grd.RowCount = rCount
        For i = 0 To rCount - 1
            df = mDfs(i)
            With df
                ' Row layout is check state, name (column 1, used as the lookup key), description,
                ' then DfId (column 3, read back by delete).
                grd.SetRow(i, False, .FilterName, .FilterDesc, .DfId)
                ' Makes the row of the filter last held in mDf current, for example a copy just
                ' saved.
                If mDf.DfId = .DfId Then
                    grd.CurrentCell = grd.Rows(i).Cells(1)
                End If
            End With

        Next

        grd.AutoResizeColumn(1)

        Exit Sub
except:
        EchoError(Err.Number, Err.Description, "", True, 0)
    End Sub
    ''' <summary>
    ''' The columns must exist before LoadDataFilters writes rows.
    ''' </summary>
    Private Sub InitForm()
        With Me.grd
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText(27535), 250, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText(27536), 400, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        End With

        LoadDataFilters()

    End Sub
#End Region

    Private Sub frmDat_ManageFilters_Load(sender As Object, e As EventArgs) Handles Me.Load
        InitForm()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        ' Blanks every field and sets DfId to 0, so the caller receives a filter with no ID and
        ' empty text.
        With mDf
            .DataFilter = ""
            .DfId = 0
            .FilterDesc = ""
            .FilterName = ""
            .DataType = 0
        End With
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        '修改查询条件自动触发确定操作

        If grd.RowCount = 0 OrElse grd.CurrentRow Is Nothing Then
            Exit Sub
        End If

        ' Hands back the stored filter itself, looked up by the current row's name text.
        mDf = mDfs(grd.Text(1))

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        Dim strIds As String = ""
        Dim i, rCount As Integer

        rCount = grd.RowCount
        If rCount <= 0 Then Exit Sub
        i = 0
        On Error GoTo except

        ' Collects the DfId of each checked row into a comma-separated list, walking from the last
        ' row to the first.
        For ii = rCount - 1 To 0 Step -1
            If grd.Checked(ii) Then
                i += 1

                AppItemToList(grd.Text(ii, 3), strIds, ",", False)
            End If
        Next

        ' If no row is checked, the user is told so and focus returns to the grid.
        If strIds = "" Then
            EchoMsg(DpiScaler.LocalizeText(27534))
            grd.Select()
            Exit Sub
        End If

        ' Deletion happens only after Yes. A failed DeleteFilters raises the repository's error
        ' into the handler, and the list is reloaded only on success.
        If EchoMsg(DpiScaler.LocalizeText("R27547", "确定要删除所选的数据查询？"), QuestionStyle()).Equals(Windows.Forms.DialogResult.Yes) Then
            If Not mDfRepo.DeleteFilters(strIds) Then
                Err.Raise(mDfRepo.ErrNumber, , mDfRepo.ErrDescription)
            End If

            LoadDataFilters()
        End If
        Exit Sub
except:
        EchoError(Err.Number, Err.Description, "", True, 0)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
End Namespace
