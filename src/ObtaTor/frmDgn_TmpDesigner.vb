' Lets the user choose which users may design a template, either a regular template (cTmp with
' cTmpRepo) or a Word template (ESTmpWord with ESTmpWordRepo), depending on a flag. The caller
' calls ShowAndReturn, and Load then builds the grid, loads the saved designer list by template
' name, shows those entries, and appends an unchecked row for every other user. Checking the Dgn
' column for one row, or for all rows through its header, sets Qry, Rewrite and Map to the same
' value. OK rebuilds the list from the grid and saves it through the matching repository; Option
' Compare Text makes the "True" comparisons case-insensitive.
Option Compare Text

Imports ESBasic
Imports ESBasic.Data
Imports ESBasic.ObjectManagement
Imports ESBasic.Security
Imports ESBasic.Constants
Imports ESCore
Imports ESBasic.Sys
Imports ESBasic.Widget
Imports ESBasic.Zip
Imports ESBasic.Network
Imports ESBasic.Logging
Imports CLDBCommon
Imports CLDBCommon.SysDirectory
Imports ESCore.User
Imports ESCore.Constants
Imports ClESRule
Imports ESBasic.Algorithm
Imports ESBasic.Helpers
Imports ControlLibrary
Imports ESCore.Templet
Imports ESCore.Template


Namespace ObtaTor
Public Class frmDgn_TmpDesigner
    Inherits BaseDialogForm


    ''' <summary>
    ''' These values are the column indexes passed to grd.Text, FindRow and SetRow, so they must
    ''' keep the order in which initGrd adds the columns.
    ''' </summary>
    Private Enum GridColumn
        UserName = 1
        Dgn = 2
        Qry = 3
        Rewrite = 4
        Map = 5
        UserId = 6
    End Enum


#Region "窗体变量"

    Private _tmpId As String
    ''' <summary>
    ''' The template name is the key passed to GetDesigners and is also shown in txtTmpName.
    ''' </summary>
    Private _tmpName As String

    Private _Tmp As New cTmp
    Private _TmpRepo As New cTmpRepo

    Private _WordTmp As New ESTmpWord
    Private _WordTmpRepo As New ESTmpWordRepo
    ''' <summary>
    ''' This flag decides which template object and repository every method below reads and writes.
    ''' </summary>
    Private _isWordTmp As Boolean
#End Region
#Region "基础功能"

    ''' <summary>
    ''' The fields are set before the base dialog opens, so Load already sees them; the result
    ''' returned is the one set by the OK or Cancel handler.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByVal rtId As String, ByVal rtName As String, Optional ByVal isWordTmp As Boolean = False) As DialogResult
        _tmpId = rtId
        _tmpName = rtName
        _isWordTmp = isWordTmp
        MyBase.ShowAndReturn()
        Return Me.DialogResult
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            Dim i, cnt As Integer
            Dim ts As cBODesignAci

            cnt = 0
            ' Both lists are cleared so that pressing OK again after a rejected attempt does not
            ' add rows twice.
            _Tmp.DesignAcl.Clear()
            _WordTmp.DesignAcl.Clear()
            For i = 0 To grd.RowCount - 1
                ' A row is kept if at least one of Qry, Rewrite or Map is checked; a user with
                ' none checked is left out and so loses access when saved.
                If IIf(grd.Text(i, GridColumn.Qry) = "True", True, False) Or IIf(grd.Text(i, GridColumn.Rewrite) = "True", True, False) Or IIf(grd.Text(i, GridColumn.Map) = "True", True, False) Then
                    ts = New cBODesignAci
                    With ts
                        .DesignerName = grd.Text(i, GridColumn.UserName)
                        .DesignerId = CInt(grd.Text(i, GridColumn.UserId))
                        .Qry = IIf(grd.Text(i, GridColumn.Qry) = "True", 1, 0)
                        .Rewrite = IIf(grd.Text(i, GridColumn.Rewrite) = "True", 1, 0)
                        .Map = IIf(grd.Text(i, GridColumn.Map) = "True", 1, 0)
                        ' And-ing the three 0/1 flags gives 1 only when all three are set: Qry=1,
                        ' Rewrite=1, Map=0 gives Dgn=0.
                        .Dgn = .Qry And .Rewrite And .Map
                        cnt += IIf(.Dgn, 1, 0)
                    End With
                    If Not _isWordTmp Then
                        _Tmp.DesignAcl.Add(ts)
                    Else
                        _WordTmp.DesignAcl.Add(ts)
                    End If
                End If

            Next

            ' At least one row must hold all three rights; otherwise nothing is saved and the
            ' dialog stays open.
            If cnt = 0 Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R48355", "请至少选择一个模板设计者。"), Me.Text)
                Exit Sub
            End If

            If Not _isWordTmp Then
                If Not _TmpRepo.SetDesigners(_Tmp) Then
                    ' A repository failure becomes an exception, which the Catch below shows,
                    ' leaving the dialog open with DialogResult unchanged.
                    Err.Raise(_TmpRepo.ErrNumber, , _TmpRepo.ErrDescription)
                End If
            Else
                If Not _WordTmpRepo.SetDesigners(_WordTmp) Then
                    Err.Raise(_WordTmpRepo.ErrNumber, , _WordTmpRepo.ErrDescription)
                End If
            End If


            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub initGrd()
        With grd
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R48350"), 80, MyGrid.CESEnum_GridColEditStyle.CES_ReadOnly, MyGrid.CESEnum_GridColDataType.CES_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R48351"), 60, MyGrid.CESEnum_GridColEditStyle.CES_CheckBox, MyGrid.CESEnum_GridColDataType.CES_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            ' For Word templates the three rights columns get width 0, so only the Dgn checkbox is
            ' visible; refreshGridOneRow still fills them, so OK reads correct values.
            Dim width As Integer = IIf(_isWordTmp, 0, 120)
            .AddCol(DpiScaler.LocalizeText("R48352"), width, MyGrid.CESEnum_GridColEditStyle.CES_CheckBox, MyGrid.CESEnum_GridColDataType.CES_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R48353"), width, MyGrid.CESEnum_GridColEditStyle.CES_CheckBox, MyGrid.CESEnum_GridColDataType.CES_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R48354"), width, MyGrid.CESEnum_GridColEditStyle.CES_CheckBox, MyGrid.CESEnum_GridColDataType.CES_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            ' This hidden column holds the user id, which FindRow matches in loadForm and CInt
            ' converts in btnOK_Click.
            .AddCol("userId", 0, MyGrid.CESEnum_GridColEditStyle.CES_ReadOnly, MyGrid.CESEnum_GridColDataType.CES_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AutoResizeColumns()
        End With
    End Sub

    Private Sub frmDgn_TmpDesigner_Load(sender As Object, e As EventArgs) Handles Me.Load
        loadForm()
    End Sub

    Private Sub loadForm()
        Dim i As Integer
        Dim u As ESUser
        Dim LdapUsers As New ESUsers
        Dim idx As Integer

        initGrd()
        If Not _isWordTmp Then
            ' The repository must be connected before GetDesigners fills _Tmp.DesignAcl for this
            ' template name.
            _TmpRepo.Connect(SessionContext.ConnState, "", "")
            _TmpRepo.GetDesigners(_Tmp, _tmpName)
        Else
            _WordTmpRepo.Connect(SessionContext.ConnState, "", "")
            _WordTmpRepo.GetDesigners(_WordTmp, _tmpName)
        End If

        txtTmpName.Text = _tmpName

        LdapUsers = TemplateService.getESUsers()

        If Not _isWordTmp Then
            refreshGrd(_Tmp.DesignAcl, LdapUsers)
        Else
            refreshGrd(_WordTmp.DesignAcl, LdapUsers)
        End If

        ' Users already present from the saved list are skipped; FindRow returns a negative index
        ' for new ones, which get a row with every right off.
        For i = 0 To LdapUsers.Count - 1
            u = LdapUsers(i)
            idx = grd.FindRow(GridColumn.UserId, u.Id, 0)
            If idx < 0 Then
                grd.RowCount += 1
                grd.SetRow(grd.RowCount - 1, u.Name, False, False, False, False, u.Id)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Fills one row per saved entry, replacing any existing rows; an entry whose name is not among
    ''' the current users becomes read-only, but its checked rights still count when OK is pressed.
    ''' </summary>
    Private Sub refreshGrd(ByVal aclList As cBODesignAcl, ByVal users As ESUsers)
        'draw myself
        grd.RowCount = aclList.Count
        Dim ts As cBODesignAci
        Dim i As Integer
        Dim u As ESUser
        For i = 0 To aclList.Count - 1
            ts = aclList(i)
            grd.SetRow(i, ts.DesignerName, CBool(ts.Dgn), CBool(ts.Qry), CBool(ts.Rewrite), CBool(ts.Map), ts.DesignerId)
            ' The lookup is by DesignerName, not by id.
            u = users(ts.DesignerName)
            If u Is Nothing Then
                grd.Rows(i).ReadOnly = True
            End If
        Next
    End Sub

    Private Sub grd_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grd.CellContentClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' Column 2 is Dgn. The edited value is read because it holds the check state the click
        ' just produced, which is then copied to the three rights.
        If grd.RealColumnIndex(e.ColumnIndex) = 2 Then
            Dim s As Boolean
            s = CBool(grd.EditedFormattedValue(e.RowIndex, 2))

            refreshGridOneRow(e.RowIndex, s)
        End If
    End Sub

    ''' <summary>
    ''' Values are written as "True" or "False" through CStr, the same strings btnOK_Click compares
    ''' against.
    ''' </summary>
    Private Sub refreshGridOneRow(ByVal rowIndex As Integer, ByVal v As Boolean)
        With grd
            .Text(rowIndex, GridColumn.Qry) = CStr(v)
            .Text(rowIndex, GridColumn.Rewrite) = CStr(v)
            .Text(rowIndex, GridColumn.Map) = CStr(v)
        End With
    End Sub

    ''' <summary>
    ''' Clicking the Dgn header applies its check state to every row that is not read-only; Checked
    ''' converts to True and Unchecked to False.
    ''' </summary>
    Private Sub grd_CheckBoxHeaderClicked(sender As Object, e As DataGridViewCheckBoxHeaderEventArgs) Handles grd.CheckBoxHeaderClicked
        If e.ColumnIndex = GridColumn.Dgn Then
            Dim i As Integer
            For i = 0 To grd.RowCount - 1
                If Not grd.Rows(i).ReadOnly Then
                    refreshGridOneRow(i, e.CheckState)
                End If
            Next
        End If
    End Sub

#End Region

End Class
End Namespace
