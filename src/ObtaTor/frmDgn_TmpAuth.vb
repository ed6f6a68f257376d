' Edits the access list of one template: each grid row is one entry for a role or a user, and its
' settings are kept as cell text, partly in zero-width columns. The side panel (read-scope combo,
' field-condition check boxes and combos, field trees) shows the selected row through ShowDetail
' and writes each change back into that row's cells. The flag bLoad keeps those write-backs off
' while controls are being filled. OK rebuilds entries from the rows with GetAuth, checks them
' with CheckValidate, and may store them through daoTmp. Option Compare Text makes every string
' comparison below case-insensitive, including the "True", "T" and "F" tests.
Option Compare Text
Imports ObtaTor.PubFunc
Imports ESBasic
Imports ESBasic.Security
Imports ESBasic.ObjectManagement
Imports ESBasic.Db
Imports CLDataBase
Imports CLNetBase
Imports CLSystemRule
Imports CLWorkFlowRule
Imports CLDefDesignRule
Imports CLLibrary
Imports ClXls


Namespace ObtaTor
Public Class frmDgn_TmpAuth
    Dim m_RtId As String
    Dim m_RtName As String
    Public Property RtId As String
        Get
            Return m_RtId
        End Get
        Set(value As String)
            m_RtId = value
        End Set
    End Property
    Public Property RtName As String
        Get
            Return m_RtName
        End Get
        Set(value As String)
            m_RtName = value
        End Set
    End Property
    ''' <summary>
    ''' When True, InitFrm reads the stored list into tmpF and btnOk writes the edited list back
    ''' with SetAcl; when False, only the in-memory list is edited.
    ''' </summary>
    Dim m_Save As Boolean
    Public Property Save As Boolean
        Get
            Return m_Save
        End Get
        Set(value As Boolean)
            m_Save = value
        End Set
    End Property


    ''' <summary>
    ''' The list being edited. It is a reference type (it is compared with IsNot in btnOk), so
    ''' btnOk's Clear and Add change the caller's own list object.
    ''' </summary>
    Dim m_Acl As AclList
    Public Property Acl As AclList
        Get
            Return m_Acl
        End Get
        Set(value As AclList)
            m_Acl = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the properties before showing the form so that InitFrm, run from Load, sees them.
    ''' Precondition: tmpAcl must be an existing list, and acl should be given unless bSave is True,
    ''' when the stored list fills it.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByVal rtId As String, ByVal rtName As String, ByVal acl As AclList, ByVal bSave As Boolean, ByRef tmpAcl As AclList) As DialogResult
        Me.RtId = rtId
        Me.RtName = rtName
        Me.Acl = acl
        Me.Save = bSave
        ' The copy below runs after this call returns and uses whatever Acl holds then, whether or
        ' not the dialog ended with OK.
        MyBase.ShowAndReturn()

        Dim aci As AclEntry
        ' Entries are appended, not replaced, so anything already in tmpAcl stays and an entry
        ' already present is added again.
        For Each aci In Me.Acl
            tmpAcl.Add(aci)
        Next
        Return Me.DialogResult
    End Function

    'rtype='Template'
    Dim strRoleY As String
    ''' <summary>
    ''' strRoleY and strRoleN are the first-column labels for role rows (AuthBy 0) and for user
    ''' rows, set in InitFrm before any row is shown.
    ''' </summary>
    Dim strRoleN As String
    ''' <summary>
    ''' False while the form loads and while ShowDetail refills the side panel. The change handlers
    ''' check it so that control defaults are not written into the current row.
    ''' </summary>
    Dim bLoad As Boolean
    ''' <summary>
    ''' Receives the stored list in InitFrm and is the object passed to SetAcl in btnOk; only used
    ''' when Save is True.
    ''' </summary>
    Dim tmpF As New cTmp
    Dim daoTmp As New cTmpRepo
    ''' <summary>
    ''' Tables and fields of RtId, loaded by LoadFlds to build the two field trees and the four
    ''' field combos.
    ''' </summary>
    Dim l_Tbs As New ESRtTables
    Dim daoTb As New ESRtTableRepo
    ''' <summary>
    ''' Grid column indices. Each value is that column's position in the AddCol order of InitGrid
    ''' counted from 1, and ShowAci adds values in the same order. Adding a column means changing
    ''' InitGrid, this enum, ShowAci and GetAuth together.
    ''' </summary>
    Private Enum AuthColumn
        AuthTypeDesc = 1
        RoleName
        DeptScope             '0:不限制，1:不包括下级，2:包括下级
        DeptIds
        DeptNames
        Fill
        C
        U
        D
        Read
        Prt
        CanLock
        CanUnlock
        SaveLocal
        Export '导出表单
        ExportList '导出数据清单
        InitData
        DeleteDetails
        InitPic
        CanWatchWfProc
        RelaDoc
        Advanced
        ReadScope
        PartInProc
        FillBySub
        FillBySuper
        FldsEditable
        FldsHidden
        AuthId
        RoleId
        SelfUpd
        ByFlds
        ExpSpec
        ExpDesc
        AuthType   'role:0  user:1
        ExpDts
        ExpJoinCond
        BatchUpd
    End Enum
    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub frmDgn_TmpAuth_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitFrm()
    End Sub
    ''' <summary>
    ''' Setup order matters: the labels are needed by ShowAci, InitGrid must run before ClearGrid
    ''' reads the grid, and LoadFlds must fill the trees and combos before ShowDetail selects items
    ''' in them. If GetAcl fails the sub returns early, so bLoad stays False and the handlers do not
    ''' write to the grid.
    ''' </summary>
    Private Sub InitFrm()
        strRoleY = DpiScaler.LocalizeText("52990")
        strRoleN = DpiScaler.LocalizeText("52991")
        InitGrid()
        ClearGrid(0)
        ' Check boxes are turned on before LoadFlds adds nodes, so every table and field node is
        ' built with a box.
        tvFldHidden.CheckBoxes = True
        tvFldHidden.MultiSelect = True
        tvFldEdit.CheckBoxes = True
        tvFldEdit.MultiSelect = True
        LoadFlds()
        ' In cboHidden and cboEdit, index 0 hides the field tree and means no field list, and
        ' index 1 shows the tree. Setting the item here raises SelectedIndexChanged while bLoad is
        ' False, so only visibility changes.
        With cboHidden
            .Items.Add(DpiScaler.LocalizeText("25824"))
            .Items.Add(DpiScaler.LocalizeText("25825"))
            .SelectedItem = .Items(0)
        End With
        With cboEdit
            .Items.Add(DpiScaler.LocalizeText("25824"))
            .Items.Add(DpiScaler.LocalizeText("25825"))
            .SelectedItem = .Items(0)
        End With
        daoTmp.Connect(SessionContext.ConnState, "", "")
        ' A list passed by the caller wins over the stored one, but tmpF is still loaded so that
        ' SetAcl later writes to the same template record.
        If Me.Save Then
            If (Not daoTmp.GetAcl(tmpF, Me.RtName)) Then
                ErrorControl.EchoError(daoTmp.ErrNumber, daoTmp.ErrDescription, "", True, 0)
                Exit Sub
            End If
            If Me.Acl Is Nothing Then Me.Acl = tmpF.Acl
        End If

        ' After the rows are shown, the read-scope list is rebuilt for the first row's AuthType,
        ' because role and user rows offer different scopes.
        ShowAcl(grdAuth, Me.Acl)
        If grdAuth.RowCount > 0 AndAlso IsNumeric(grdAuth.Text(0, AuthColumn.AuthType)) Then
            ClearGrid(CInt(grdAuth.Text(0, AuthColumn.AuthType)))
        End If
        ' Set only at the end, so events raised during setup are ignored.
        bLoad = True
    End Sub

    '添加列
    Private Sub InitGrid()
        ' Columns with width 0 carry stored data without showing it. The order of these calls
        ' defines the column positions that AuthColumn and ShowAci rely on.
        With grdAuth
            .Rows.Clear()
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("52989"), 60, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("25831"), 100, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("deptScope", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("deptIds", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("25832"), 100, 4, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("25833"), 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("25834"), 40, 2, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("25835"), 40, 2, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("25836"), 40, 2, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("25837"), 40, 2, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("25838"), 40, 2, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("25846"), 40, 2, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("25847"), 40, 2, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("25839"), 60, 2, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("R27625", "导出表单"), 40, 2, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R27621", "导出数据清单"), 80, 2, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("25848"), 80, 2, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("25849"), 80, 2, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("25856"), 80, 2, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("25857", "查看工作流进度"), 80, 2, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R25860", "编辑相关文档"), 80, 2, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("R25859", "高级设置"), 80, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("readScope", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("partInProc", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("fillBySub", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("fillBySuper", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("fldsEditable", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("fldsHidden", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("authId", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("roleId", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            '高级填报
            .AddCol("selfupd", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol("byFlds", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("expSpec", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("expDesc", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("authType", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("expDts", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("expJoinCond", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("R25862", "批量修改"), 80, 2, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            ' Freezing column 1 also keeps column 0 in place, so the type label and the role or
            ' user name stay visible while the many flag columns scroll.
            .Columns(1).Frozen = True
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the read-scope combo for an AuthType (ih) and then reselects the current row's
    ''' stored scope. Example: a role row (ih 0) gets all 10 scopes; a user row (ih 1) gets 7,
    ''' without the three scopes added inside the If.
    ''' </summary>
    Private Sub ClearGrid(ByVal ih As Integer)
        '查阅方式
        With cboReadScope
            .Clear()
            .AddItem(CESEnum_TmpReadScope.CESEnum_TmpReadScope_Personal, DpiScaler.LocalizeText("25826"), True)
            .AddItem(CESEnum_TmpReadScope.CESEnum_TmpReadScope_SameDeptExBelow, DpiScaler.LocalizeText("25827"), True)
            .AddItem(CESEnum_TmpReadScope.CESEnum_TmpReadScope_SameDeptInBelow, DpiScaler.LocalizeText("25828"), True)

            .AddItem(CESEnum_TmpReadScope.CESEnum_TmpReadScope_AllDept, DpiScaler.LocalizeText("25854"), True)
            If ih = 0 Then
                .AddItem(CESEnum_TmpReadScope.CESEnum_TmpReadScope_SelByDeptOrRole, DpiScaler.LocalizeText("25850"), True)
                .AddItem(CESEnum_TmpReadScope.CESEnum_TmpReadScope_UseAdvScope, DpiScaler.LocalizeText("25855"), True)
                .AddItem(CESEnum_TmpReadScope.CESEnum_TmpReadScope_SelByFlds, DpiScaler.LocalizeText("25851"), True)
            End If
            .AddItem(CESEnum_TmpReadScope.CESEnum_TmpReadScope_UserRoleGrp, DpiScaler.LocalizeText("25861", "本人所属角色填报的"), True)
            .AddItem(CESEnum_TmpReadScope.CESEnum_TmpReadScope_AddCond, DpiScaler.LocalizeText("25829"), True)
            .AddItem(CESEnum_TmpReadScope.CESEnum_TmpReadScope_DanCond, DpiScaler.LocalizeText("25830"), True)
        End With
        ' An empty ReadScope cell becomes 0, so a row without a stored scope does not reach
        ' ItemData as an empty string.
        cboReadScope.ItemData = IIf(grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ReadScope) <> "", grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ReadScope), 0)
    End Sub

    ''' <summary>
    ''' Builds both field trees with the same keys: "T" plus the table name for each table node, and
    ''' "F" plus the field id for each field node under it. The node-check handlers tell tables from
    ''' fields by this prefix, and ShowDetail finds field nodes by "F" plus the id. If the tables
    ''' cannot be read, an error is raised out of InitFrm.
    ''' </summary>
    Private Sub LoadFlds()
        daoTb.Connect(SessionContext.ConnState, "", "")
        l_Tbs = daoTb.GetAll(Me.RtId, True, False, False, False)
        If l_Tbs Is Nothing Then Err.Raise(daoTb.ErrNumber, , daoTb.ErrDescription)

        Dim aryT As System.Collections.Generic.List(Of ESRtTable) = l_Tbs
        Dim l_Tb As ESRtTable
        Dim l_Fld As ESRtField
        Dim iTb As Integer
        Dim iFld As Integer
        Dim l_TbName As String
        Dim l_FldC As Integer
        For iTb = 0 To aryT.Count - 1
            l_Tb = l_Tbs.Item(iTb)
            l_TbName = l_Tb.Name
            l_FldC = l_Tb.Fields.Count
            tvFldHidden.AddNode("T" & l_TbName, l_TbName, "", "", "", False, False, False, -1)
            tvFldEdit.AddNode("T" & l_TbName, l_TbName, "", "", "", False, False, False, -1)
            For iFld = 0 To l_FldC - 1
                l_Fld = l_Tb.Fields.Item(iFld)
                tvFldHidden.AddNode("F" & l_Fld.Id, l_Fld.Name, "T" & l_TbName, "", "", False, False, False, -1)
                tvFldEdit.AddNode("F" & l_Fld.Id, l_Fld.Name, "T" & l_TbName, "", "", False, False, False, -1)

                ' Only fields of created tables whose base type is RTable go into cboFld1 to
                ' cboFld4. They are keyed by field id and shown as "table.field", which is the id
                ' GetByFlds writes and ShowDetail selects.
                If l_Tbs.Item(iTb).Created And l_Fld.BaseType = CESEnum_BaseType.CESEnum_BaseType_RTable Then
                    cboFld1.AddItem(l_Fld.Id, l_TbName & "." & l_Fld.Name, True)
                    cboFld2.AddItem(l_Fld.Id, l_TbName & "." & l_Fld.Name, True)
                    cboFld3.AddItem(l_Fld.Id, l_TbName & "." & l_Fld.Name, True)
                    cboFld4.AddItem(l_Fld.Id, l_TbName & "." & l_Fld.Name, True)
                End If

            Next
        Next

    End Sub

    ''' <summary>
    ''' Appends one row per entry in list order, so entry i ends up at grid row i and is read back
    ''' by GetAuth(i + 1).
    ''' </summary>
    Private Sub ShowAcl(ByVal grd As ControlLibrary.MyGrid, ByVal acl As AclList)
        Dim i As Integer
        For i = 0 To acl.Count - 1
            Dim aci As AclEntry
            aci = acl.Item(i)
            ShowAci(i, aci)
        Next
        grdAuth.AutoResizeColumns()
    End Sub

    ''' <summary>
    ''' Appends the entry as a new last row, with values in AuthColumn order. Role and user entries
    ''' share columns: AuthBy 0 puts the role label, name and id in them, otherwise the user label,
    ''' name and id. An empty DeptNames shows the localized placeholder, which DeptScopeDifference
    ''' treats as no department. The Fill column is C Or U Or D, and the Advanced column gets the
    ''' marker from GetAdvCond.
    ''' </summary>
    Private Sub ShowAci(ByVal index As Integer, ByVal aci As AclEntry)
        With grdAuth.Rows
            .Add(IIf(aci.AuthBy = 0, strRoleY, strRoleN),
                IIf(aci.AuthBy = 0, aci.RoleName, aci.UserName),
                aci.DeptScope, aci.DeptIds,
                IIf(aci.DeptNames = "", DpiScaler.LocalizeText("52977"), aci.DeptNames),
                aci.C Or aci.U Or aci.D,
                aci.C, aci.U, aci.D, aci.R, aci.Prt, aci.CanLock, aci.CanUnlock, aci.SaveLocal, aci.[Export], aci.ExportList, aci.InitData,
                aci.DeleteDetails, aci.InitPic, aci.CanWatchWfProc, aci.RelaDoc,
                GetAdvCond(aci), CInt(aci.AdvRead.ReadScope),
                aci.AdvRead.PartInProc, aci.AdvRead.FillBySub, aci.AdvRead.FillBySuper, aci.AdvUpd.FillFlds, aci.AdvUpd.HiddenFlds,
                aci.AuthId, IIf(aci.AuthBy = 0, aci.RoleId, aci.UserId),
                aci.AdvUpd.SelfUpd, aci.AdvRead.ByFlds, aci.AdvRead.ExpSpec, aci.AdvRead.ExpDesc, aci.AuthBy, aci.AdvRead.ExpDts, aci.AdvRead.ExpJoinCond, aci.BatchUpd
                )
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the current row's entry from its cells and refreshes that row's Advanced marker, so
    ''' the marker follows edits made in the side panel.
    ''' </summary>
    Private Function GetAdvCond() As String
        If grdAuth.RowCount = 0 Then
            Return ""
        End If
        Dim rtn As String
        Dim aci As AclEntry
        ' GetAuth takes a 1-based row number, hence the + 1.
        aci = GetAuth(grdAuth.CurrentRowIndex + 1)
        grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.Advanced) = GetAdvCond(aci)
        Return rtn
    End Function



    ''' <summary>
    ''' Empty text when the entry has no advanced settings, otherwise the localized marker.
    ''' </summary>
    Private Function GetAdvCond(ByVal aci As AclEntry) As String
        Return IIf(IsNoAdvCond(aci), "", DpiScaler.LocalizeText("R25858", "有"))
    End Function

    ''' <summary>
    ''' Any one of these counts as advanced: hidden fields, editable fields, a read scope other than
    ''' Personal, or SelfUpd. Example: an entry with scope AllDept and no field lists returns False
    ''' and gets the marker. ByFlds and ExpDesc are not checked here, but they are only used under
    ''' DanCond, which already differs from Personal.
    ''' </summary>
    Private Function IsNoAdvCond(ByVal aci As AclEntry) As Boolean

        If Not String.IsNullOrEmpty(aci.AdvUpd.HiddenFlds) Then Return False
        If Not String.IsNullOrEmpty(aci.AdvUpd.FillFlds) Then Return False
        If aci.AdvRead.ReadScope <> CESEnum_TmpReadScope.CESEnum_TmpReadScope_Personal Then Return False
        If aci.AdvUpd.SelfUpd Then Return False
        Return True
    End Function


    Private Sub btnAddRole_Click(sender As Object, e As EventArgs) Handles btnAddRole.Click
        Dim strRole As String = ""

        ' Existing role ids that pass TemplateService.CanReadAllData are handed to the role picker.
        Dim strRoses As String = GetRoleIds()
        Dim usS As UserSimples = Nothing
        ' The role picker returns the chosen ids as a comma list in strRole and their names in
        ' usS; they are added as role entries (authBy 0).
        If SelectionDialogs.SelectRole(strRole, usS, strRoses) Then
            InnerAddAuth(strRole, usS, 0)
        End If
    End Sub
    ''' <summary>
    ''' Joins, with commas, the RoleId cells of the rows that pass CanReadAllData. On user rows that
    ''' column holds the user id, and those ids are passed to the check too.
    ''' </summary>
    Private Function GetRoleIds() As String
        If grdAuth.Rows.Count = 0 Then Return ""
        Dim i As Integer
        Dim ids As String = ""
        For i = 0 To grdAuth.RowCount - 1
            If TemplateService.CanReadAllData(grdAuth.Text(i, AuthColumn.RoleId)) Then
                PubFunc.AppItemToList(grdAuth.Text(i, AuthColumn.RoleId), ids, ",", False)
            End If
        Next
        Return ids
    End Function
    ''' <summary>
    ''' Adds one row per id in the comma list strItem, with default rights. For users (authBy 1) an
    ''' id that already has a user row is skipped; a match needs both the id and the AuthType.
    ''' Example: with user 7 present, adding "7,9" adds only 9. Roles are not checked here, and
    ''' CheckValidate rejects the same role with overlapping departments. An empty list adds
    ''' nothing.
    ''' </summary>
    Private Sub InnerAddAuth(ByVal strItem As String, ByVal usS As UserSimples, ByVal authBy As Integer)
        If strItem = "" Then Exit Sub
        Dim lstRole() As String = Split(strItem, ",")
        Dim iRole As Integer
        For iRole = 0 To UBound(lstRole)
            Dim bEx As Boolean = True
            If authBy = 1 Then
                Dim v As Integer
                For v = 0 To grdAuth.RowCount - 1
                    If grdAuth.Text(v, AuthColumn.RoleId) = lstRole(iRole) Then
                        If grdAuth.Text(v, AuthColumn.AuthType) = authBy Then
                            bEx = False
                            Exit For
                        End If
                    End If
                Next
            End If
            If bEx Then
                Dim itC As Integer = grdAuth.RowCount
                Dim newAci As New AclEntry
                With newAci
                    ' The id goes to RoleId or UserId according to authBy and the other gets 0,
                    ' which is how ShowAci and GetAuth choose the columns.
                    .RoleId = IIf(authBy = 0, lstRole(iRole), 0)
                    .RoleName = IIf(authBy = 0, usS.GetName(lstRole(iRole), authBy), "")
                    .C = True
                    .U = True
                    .D = True
                    .R = True
                    .DeleteDetails = True
                    .CanWatchWfProc = True
                    .RelaDoc = True
                    '高级查阅设置
                    .AdvRead.ReadScope = CESEnum_TmpReadScope.CESEnum_TmpReadScope_Personal
                    .Prt = False
                    .Export = False
                    .ExportList = False
                    .SaveLocal = False
                    .AuthBy = authBy
                    .UserId = IIf(authBy <> 0, lstRole(iRole), 0)
                    .UserName = IIf(authBy <> 0, usS.GetName(lstRole(iRole), authBy), "")
                    .BatchUpd = False
                End With
                ShowAci(itC, newAci)
            End If
        Next
    End Sub

    Private Sub btnAddUser_Click(sender As Object, e As EventArgs) Handles btnAddUser.Click
        Dim itemId As String = ""
        Dim userSs As UserSimples
        Dim roleId As Integer = 0
        Dim iRoleId As Integer
        Dim bInRole As Boolean
        ' TemplateService.GetGlobalSafe fills iRoleId and bInRole. An iRoleId of -1 is passed to the user
        ' picker as an empty string.
        TemplateService.GetGlobalSafe(iRoleId, bInRole)
        ' When GetGlobalSafe reports bInRole, the logged-in user's id is passed in SelectUser's
        ' roleId slot; otherwise 0 is passed.
        If bInRole Then
            roleId = SessionContext.ConnState.loginInfo.userId
        End If
        Dim s_roleId As String
        If iRoleId = -1 Then
            s_roleId = ""
        Else
            s_roleId = iRoleId
        End If
        userSs = Nothing
        If SelectionDialogs.SelectUser(itemId, userSs, s_roleId, roleId, "", True) Then
            InnerAddAuth(itemId, userSs, 1)
        End If
    End Sub

    ''' <summary>
    ''' Only the grid row is removed; the entry leaves Acl when btnOk rebuilds the list from the
    ''' remaining rows.
    ''' </summary>
    Private Sub btnDelRole_Click(sender As Object, e As EventArgs) Handles btnDelRole.Click
        If grdAuth.CurrentRow Is Nothing Then Exit Sub
        grdAuth.Rows.Remove(grdAuth.CurrentRow)
    End Sub

    ''' <summary>
    ''' Opens the designer for the same template; its result does not change the grid.
    ''' </summary>
    Private Sub btnDesigner_Click(sender As Object, e As EventArgs) Handles btnDesigner.Click
        Dim frm As New frmDgn_TmpDesigner
        If frm.ShowAndReturn(Me.RtId, Me.RtName, False) = Windows.Forms.DialogResult.OK Then
        End If
    End Sub

    ''' <summary>
    ''' The AddCond and DanCond panels follow the combo even while bLoad is False, so they match the
    ''' row being shown. The scope is written to the row only after loading and when rows exist.
    ''' </summary>
    Private Sub cboReadScope_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboReadScope.SelectedIndexChanged
        '填报范围
        grpAddCond.Visible = False
        grpDanCond.Visible = False
        Dim en As CESEnum_TmpReadScope = GetReadScope()

        Select Case en
            Case CESEnum_TmpReadScope.CESEnum_TmpReadScope_AddCond
                grpAddCond.Visible = True
            Case CESEnum_TmpReadScope.CESEnum_TmpReadScope_DanCond
                grpDanCond.Visible = True
        End Select
        If grdAuth.RowCount = 0 Then Exit Sub
        If bLoad = False Then Exit Sub
        grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ReadScope) = en
    End Sub

    ''' <summary>
    ''' ItemData holds the enum value that ClearGrid attached to each item.
    ''' </summary>
    Private Function GetReadScope() As CESEnum_TmpReadScope
        Return CInt(cboReadScope.ItemData)
    End Function


    ''' <summary>
    ''' Toggling clears the combo's selection, so a checked box has no field until one is picked,
    ''' and GetByFlds skips it until then. Code 0 in ByFlds.
    ''' </summary>
    Private Sub chkFld1_CheckedChanged(sender As Object, e As EventArgs) Handles chkFld1.CheckedChanged
        '本人唯一姓名等于
        cboFld1.Enabled = chkFld1.Checked
        cboFld1.Text = ""
        cboFld1.SelectedIndex = -1
        If bLoad Then
            grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ByFlds) = GetByFlds()
        End If
    End Sub


    ''' <summary>
    ''' Same pattern as chkFld1, with code 2 in ByFlds.
    ''' </summary>
    Private Sub chkFld3_CheckedChanged(sender As Object, e As EventArgs) Handles chkFld3.CheckedChanged
        '本人所在机构全称等于
        cboFld3.Enabled = chkFld3.Checked
        cboFld3.Text = ""
        cboFld3.SelectedIndex = -1
        If bLoad Then
            grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ByFlds) = GetByFlds()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as chkFld1, with code 1 in ByFlds.
    ''' </summary>
    Private Sub chkFld2_CheckedChanged(sender As Object, e As EventArgs) Handles chkFld2.CheckedChanged
        '本人部门全称等于
        cboFld2.Enabled = chkFld2.Checked
        cboFld2.Text = ""
        cboFld2.SelectedIndex = -1
        If bLoad Then
            grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ByFlds) = GetByFlds()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as chkFld1, with code 3 in ByFlds.
    ''' </summary>
    Private Sub chkFld4_CheckedChanged(sender As Object, e As EventArgs) Handles chkFld4.CheckedChanged
        '本人下属的唯一姓名等于
        cboFld4.Enabled = chkFld4.Checked
        cboFld4.Text = ""
        cboFld4.SelectedIndex = -1
        If bLoad Then
            grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ByFlds) = GetByFlds()
        End If
    End Sub

    ''' <summary>
    ''' Unchecking clears the row's stored expression columns and the shown text. Checking only
    ''' enables btnSel; the expression itself comes from btnSel_Click.
    ''' </summary>
    Private Sub chkFld5_CheckedChanged(sender As Object, e As EventArgs) Handles chkFld5.CheckedChanged
        '自定义条件
        If chkFld5.Checked = False Then
            If bLoad Then
                grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ExpSpec) = ""
                grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ExpDesc) = ""
                grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ExpDts) = ""
                grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ExpJoinCond) = ""
            End If
            txtExpDesc.Text = ""
        End If
        If bLoad Then
            grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ByFlds) = GetByFlds()
        End If
        btnSel.Enabled = chkFld5.Checked
    End Sub

    ''' <summary>
    ''' Builds ByFlds as a comma list of "fieldId:code" pairs: codes 0 to 3 for cboFld1 to cboFld4,
    ''' and "0:4" for the custom condition. Example: chkFld1 with field 15 selected plus chkFld5
    ''' gives ",15:0,0:4", trimmed to "15:0,0:4". With nothing chosen it is empty. ShowDetail parses
    ''' this format back, and CheckValidate looks for code 4.
    ''' </summary>
    Private Function GetByFlds() As String
        Dim rtn As String = ""
        If chkFld1.Checked And cboFld1.SelectedIndex >= 0 Then
            rtn &= "," & cboFld1.ItemData & ":" & "0"
        End If
        If chkFld2.Checked And cboFld2.SelectedIndex >= 0 Then
            rtn &= "," & cboFld2.ItemData & ":" & "1"
        End If
        If chkFld3.Checked And cboFld3.SelectedIndex >= 0 Then
            rtn &= "," & cboFld3.ItemData & ":" & "2"
        End If
        If chkFld4.Checked And cboFld4.SelectedIndex >= 0 Then
            rtn &= "," & cboFld4.ItemData & ":" & "3"
        End If
        If chkFld5.Checked Then
            rtn &= "," & "0" & ":" & "4"
        End If
        ' Mid from position 2 drops the leading comma added by the first pair.
        If rtn <> "" Then rtn = Mid(rtn, 2)
        Return rtn
    End Function

    '包括参与流程
    Private Sub chkInProc_CheckedChanged(sender As Object, e As EventArgs) Handles chkInProc.CheckedChanged
        ' Stores the check state in PartInProc only after loading, so ShowDetail's refill does not
        ' write back.
        If Not bLoad Then Exit Sub
        grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.PartInProc) = chkInProc.Checked
    End Sub

    '包括本人下属
    Private Sub chkBySub_CheckedChanged(sender As Object, e As EventArgs) Handles chkBySub.CheckedChanged
        ' Same guard; FillBySuper has no control here and is carried through unchanged by GetAuth.
        If bLoad Then
            grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.FillBySub) = chkBySub.Checked
        End If
    End Sub

    ''' <summary>
    ''' Invalid rows leave Acl and the database untouched. Otherwise the list is rebuilt from the
    ''' rows, stored when Save is True, and DialogResult is set to OK. If SetAcl fails the error is
    ''' raised before DialogResult is set.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        If Not CheckValidate() Then Exit Sub

        ' Acl is cleared in place, so the caller's list object holds the new entries afterwards.
        Me.Acl.Clear()
        Dim i As Integer

        ' GetAuth is 1-based, so rows run from 1 to RowCount.
        For i = 1 To grdAuth.RowCount
            Dim aci As AclEntry = GetAuth(i)
            Me.Acl.Add(aci)
        Next
        ' SetAcl writes tmpF, so the rebuilt list is copied into tmpF.Acl when the caller passed
        ' its own list.
        If Me.Save Then
            If Me.Acl IsNot tmpF.Acl Then
                tmpF.Acl.Clear()
                For Each tAci As AclEntry In Me.Acl
                    tmpF.Acl.Add(tAci)
                Next
            End If
            If (Not daoTmp.SetAcl(tmpF)) Then
                Err.Raise(daoTmp.ErrNumber, , daoTmp.ErrDescription)
            End If
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    '有效性
    Private Function CheckValidate() As Boolean
        ' Two checks run for each row. A row with Read "True" and scope DanCond needs a non-empty
        ' ByFlds, and an ExpDesc if it holds code 4. No two rows may share a RoleName with
        ' overlapping departments. On the first failure a message is shown, focus or the failing
        ' row is selected, and False is returned.
        Dim i As Integer
        Dim iAi As Integer
        Dim strRoles As String = ""
        Dim strDepts As String
        strDepts = ""
        For i = 0 To grdAuth.RowCount - 1
            ' ReadScope is cell text compared with the enum value, so the text must be the number
            ' that ShowAci or cboReadScope stored.
            If IIf(grdAuth.Text(i, AuthColumn.Read) = "True", True, False) And grdAuth.Text(i, AuthColumn.ReadScope) = CESEnum_TmpReadScope.CESEnum_TmpReadScope_DanCond Then
                If grdAuth.Text(i, AuthColumn.ByFlds) = "" Then
                    ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("25842"), grdAuth.Text(i, AuthColumn.RoleName)), True)
                    grdAuth.SelectedRow(i)
                    ShowSelDetail()
                    Return False
                End If
                ' Each "id:code" pair is split at ":"; code 4 is the custom condition, which needs
                ' an expression chosen with btnSel.
                Dim lstFlds() As String = Split(grdAuth.Text(i, AuthColumn.ByFlds), ",")
                For iAi = 0 To UBound(lstFlds)
                    Dim lstItem() As String = Split(lstFlds(iAi), ":")
                    If CDbl(lstItem(1)) = 4 AndAlso grdAuth.Text(i, AuthColumn.ExpDesc) = "" Then
                        ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("25842"), grdAuth.Text(i, AuthColumn.RoleName)), True)
                        grdAuth.SelectedRow(i)
                        ShowSelDetail()
                        btnSel.Focus()
                        Return False
                    End If
                Next
            End If

            ' strRoles and strDepts are parallel "|" lists of earlier rows' names and departments;
            ' each row is compared only with rows above it. The RoleName column holds user names
            ' on user rows, so users are matched by name too.
            If strRoles <> "" Then
                Dim lstAuthId() As String = Split(strRoles, "|")
                Dim lstDepts() As String = Split(strDepts, "|")
                For iAi = 0 To UBound(lstAuthId)
                    If lstAuthId(iAi) = grdAuth.Text(i, AuthColumn.RoleName) And Not DeptScopeDifference(lstDepts(iAi), grdAuth.Text(i, AuthColumn.DeptNames)) Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R52993", "不能在同一部门中设置相同的角色。"))
                        btnAddRole.Focus()
                        Return False
                    End If
                Next
                strRoles &= "|" & grdAuth.Text(i, AuthColumn.RoleName)
                strDepts &= "|" & grdAuth.Text(i, AuthColumn.DeptNames)
            Else
                strRoles = grdAuth.Text(i, AuthColumn.RoleName)
                strDepts = grdAuth.Text(i, AuthColumn.DeptNames)
            End If
        Next
        Return True
    End Function

    '判断范围
    Private Function DeptScopeDifference(ByVal str1 As String, ByVal str2 As String) As Boolean
        ' Returns True when the two department lists share no name, and False when they are equal
        ' or share any item. The placeholder is treated as "". Example: two unrestricted rows give
        ' "" = "", so False (conflict). "X,Y" against "Y" share Y, so False. "" against "X" share
        ' nothing, so True.
        If str1 = DpiScaler.LocalizeText("52977") Then '不限制部门
            str1 = ""
        End If
        If str2 = DpiScaler.LocalizeText("52977") Then '不限制部门
            str2 = ""
        End If
        If str1 = str2 Then
            Return False
        Else
            Dim stdr1() As String
            Dim strd2() As String
            Dim iStr1 As Integer
            Dim iStr2 As Integer
            ' Splitting "" gives one empty item, so an unrestricted list only matches another
            ' unrestricted one.
            stdr1 = Split(str1, ",")
            strd2 = Split(str2, ",")
            For iStr1 = 0 To UBound(stdr1)
                For iStr2 = 0 To UBound(strd2)
                    If stdr1(iStr1) = strd2(iStr2) Then
                        Return False
                    End If
                Next
            Next
            Return True
        End If
    End Function


    ''' <summary>
    ''' Rebuilds one entry from the 1-based row a_row. The AuthTypeDesc, Fill and Advanced columns
    ''' are display only and are not read back. Boolean cells count as True only when their text
    ''' equals "True".
    ''' </summary>
    Private Function GetAuth(ByVal a_row As Integer) As AclEntry
        Dim l_Index As Integer = a_row - 1
        Dim aci As New AclEntry
        With grdAuth
            aci.AuthId = .Text(l_Index, AuthColumn.AuthId)
            aci.AuthBy = .Text(l_Index, AuthColumn.AuthType)
            aci.RoleId = IIf(aci.AuthBy = 0, .Text(l_Index, AuthColumn.RoleId), 0)
            aci.RoleName = IIf(aci.AuthBy = 0, .Text(l_Index, AuthColumn.RoleName), "")
            aci.UserId = IIf(aci.AuthBy <> 0, .Text(l_Index, AuthColumn.RoleId), 0)
            aci.UserName = IIf(aci.AuthBy <> 0, .Text(l_Index, AuthColumn.RoleName), "")

            aci.DeptIds = .Text(l_Index, AuthColumn.DeptIds)
            ' DeptScope is derived, not read: 1 when the row has department ids, 0 otherwise.
            ' Names are kept only together with ids, so a placeholder name with no ids is stored
            ' as "".
            aci.DeptScope = IIf(aci.DeptIds <> "", 1, 0)
            aci.DeptNames = IIf(aci.DeptIds <> "", .Text(l_Index, AuthColumn.DeptNames), "")


            aci.C = IIf(.Text(l_Index, AuthColumn.C) = "True", True, False)
            aci.U = IIf(.Text(l_Index, AuthColumn.U) = "True", True, False)
            aci.D = IIf(.Text(l_Index, AuthColumn.D) = "True", True, False)
            aci.R = IIf(.Text(l_Index, AuthColumn.Read) = "True", True, False)
            aci.Prt = IIf(.Text(l_Index, AuthColumn.Prt) = "True", True, False)
            aci.CanLock = IIf(.Text(l_Index, AuthColumn.CanLock) = "True", True, False)
            aci.CanUnlock = IIf(.Text(l_Index, AuthColumn.CanUnlock) = "True", True, False)
            aci.SaveLocal = IIf(.Text(l_Index, AuthColumn.SaveLocal) = "True", True, False)
            aci.Export = IIf(.Text(l_Index, AuthColumn.Export) = "True", True, False)
            aci.ExportList = IIf(.Text(l_Index, AuthColumn.ExportList) = "True", True, False)
            aci.InitData = IIf(.Text(l_Index, AuthColumn.InitData) = "True", True, False)
            aci.DeleteDetails = IIf(.Text(l_Index, AuthColumn.DeleteDetails) = "True", True, False)
            aci.InitPic = IIf(.Text(l_Index, AuthColumn.InitPic) = "True", True, False)
            aci.CanWatchWfProc = IIf(.Text(l_Index, AuthColumn.CanWatchWfProc) = "True", True, False)
            aci.RelaDoc = IIf(.Text(l_Index, AuthColumn.RelaDoc) = "True", True, False)
            aci.AdvRead.PartInProc = IIf(.Text(l_Index, AuthColumn.PartInProc) = "True", True, False)
            aci.AdvRead.FillBySub = IIf(.Text(l_Index, AuthColumn.FillBySub) = "True", True, False)
            aci.AdvRead.FillBySuper = IIf(.Text(l_Index, AuthColumn.FillBySuper) = "True", True, False)
            ' CInt needs numeric text here; ShowAci and cboReadScope_SelectedIndexChanged both
            ' store the enum as a number.
            aci.AdvRead.ReadScope = CInt(.Text(l_Index, AuthColumn.ReadScope))
            aci.AdvUpd.FillFlds = .Text(l_Index, AuthColumn.FldsEditable)
            aci.AdvUpd.HiddenFlds = .Text(l_Index, AuthColumn.FldsHidden)
            aci.AdvUpd.SelfUpd = IIf(.Text(l_Index, AuthColumn.SelfUpd) = "True", True, False)
            aci.AdvRead.ByFlds = .Text(l_Index, AuthColumn.ByFlds)
            aci.AdvRead.ExpSpec = .Text(l_Index, AuthColumn.ExpSpec)
            aci.AdvRead.ExpDesc = .Text(l_Index, AuthColumn.ExpDesc)
            aci.AdvRead.ExpDts = .Text(l_Index, AuthColumn.ExpDts)
            aci.AdvRead.ExpJoinCond = .Text(l_Index, AuthColumn.ExpJoinCond)
            aci.BatchUpd = IIf(.Text(l_Index, AuthColumn.BatchUpd) = "True", True, False)
        End With
        Return aci
    End Function
    ''' <summary>
    ''' Refills the side panel with bLoad False so the change handlers do not write control defaults
    ''' back into the row.
    ''' </summary>
    Private Sub ShowSelDetail()
        If grdAuth.RowCount = 0 Then Exit Sub
        bLoad = False
        ShowDetail()
        bLoad = True
    End Sub
    ''' <summary>
    ''' Resets every side-panel control and then applies the current row's entry. Callers must set
    ''' bLoad to False first, as ShowSelDetail and grdAuth_SelectionChanged do.
    ''' </summary>
    Private Sub ShowDetail()
        '获取参数
        Dim lstFld() As String
        Dim i As Integer
        Dim iNo As Integer
        Dim a_row As Integer = grdAuth.CurrentRowIndex
        Dim aci As AclEntry = Me.GetAuth(a_row + 1)

        '高级查阅设置
        cboReadScope.SelectedIndex = 0
        ' Resetting to index 0 hides both field trees and clears their checks before the row's
        ' lists are applied below.
        cboHidden.SelectedIndex = 0
        cboEdit.SelectedIndex = 0
        chkFld1.Checked = False
        chkFld2.Checked = False
        chkFld3.Checked = False
        chkFld4.Checked = False
        chkFld5.Checked = False
        cboFld1.SelectedText = ""
        cboFld2.SelectedText = ""
        cboFld3.SelectedText = ""
        cboFld4.SelectedText = ""
        txtExpDesc.Text = ""

        ' The field conditions are restored only for scope DanCond; other scopes leave the check
        ' boxes off.
        cboReadScope.ItemData = aci.AdvRead.ReadScope
        chkInProc.Checked = aci.AdvRead.PartInProc
        chkBySub.Checked = aci.AdvRead.FillBySub
        chkSelfUpd.Checked = aci.AdvUpd.SelfUpd

        Dim iFld As Integer
        Dim strFld As String
        ' Each "id:code" pair of ByFlds is split at the first ":". Codes 0 to 3 check a box and
        ' select the combo item with that field id; code 4 checks chkFld5 and shows ExpDesc.
        If aci.AdvRead.ReadScope = CESEnum_TmpReadScope.CESEnum_TmpReadScope_DanCond Then
            lstFld = Split(aci.AdvRead.ByFlds, ",")
            For i = 0 To UBound(lstFld)
                iFld = InStr(1, lstFld(i), ":")
                If iFld > 0 Then
                    strFld = Mid(lstFld(i), 1, iFld - 1)
                    iNo = CInt(Mid(lstFld(i), iFld + 1))
                    Select Case iNo
                        Case 0
                            chkFld1.Checked = True
                        Case 1
                            chkFld2.Checked = True
                        Case 2
                            chkFld3.Checked = True
                        Case 3
                            chkFld4.Checked = True
                    End Select
                    ' The combo is set after its box is checked, because checking the box clears
                    ' the combo's selection; in the other order the field would be lost.
                    If iNo < 4 Then
                        Select Case iNo
                            Case 0
                                cboFld1.ItemData = CLng(strFld)
                            Case 1
                                cboFld2.ItemData = CLng(strFld)
                            Case 2
                                cboFld3.ItemData = CLng(strFld)
                            Case 3
                                cboFld4.ItemData = CLng(strFld)
                        End Select
                    Else
                        chkFld5.Checked = True
                        txtExpDesc.Text = aci.AdvRead.ExpDesc
                    End If
                End If
            Next
        End If

        '高级填报
        ClearNodes(tvFldEdit, False)
        ' A non-empty list switches cboEdit to index 1 and checks each listed field, expanding its
        ' table. Ids with no node are ignored.
        If aci.AdvUpd.FillFlds = "" Then
            cboEdit.SelectedItem = cboEdit.Items(0)
        Else
            cboEdit.SelectedItem = cboEdit.Items(1)
            lstFld = Split(aci.AdvUpd.FillFlds, ",")
            For i = 0 To UBound(lstFld)
                If lstFld(i) <> "" Then
                    ' Ids are looked up by their "F" key, matching the keys built in LoadFlds.
                    If (tvFldEdit.GetNode("F" & lstFld(i)) IsNot Nothing) Then
                        tvFldEdit.GetNode("F" & lstFld(i)).Checked = True
                        tvFldEdit.GetNode("F" & lstFld(i)).Parent.Expand()
                    End If
                End If
            Next
        End If
        '隐藏字段
        ClearNodes(tvFldHidden, False)
        ' Same as the editable list, for the hidden fields and cboHidden.
        If aci.AdvUpd.HiddenFlds = "" Then
            cboHidden.SelectedItem = cboHidden.Items(0)
        Else
            cboHidden.SelectedItem = cboHidden.Items(1)
            lstFld = Split(aci.AdvUpd.HiddenFlds, ",")
            For i = 0 To UBound(lstFld)
                If lstFld(i) <> "" Then
                    If tvFldHidden.GetNode("F" & lstFld(i)) IsNot Nothing Then
                        tvFldHidden.GetNode("F" & lstFld(i)).Checked = True
                        tvFldHidden.GetNode("F" & lstFld(i)).Parent.Expand()
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sets Checked on each node in tv.Nodes, which are the table nodes that LoadFlds adds without
    ''' a parent.
    ''' </summary>
    Private Sub ClearNodes(ByRef tv As ControlLibrary.MyNewTree, bChecked As Boolean)
        If tv.Nodes.Count = 0 Then Exit Sub
        Dim i As Integer
        For i = 0 To tv.Nodes.Count - 1
            tv.Nodes(i).Checked = bChecked
        Next
    End Sub

    ''' <summary>
    ''' A table node ("T") copies its check state to its fields; a field node ("F") adds or removes
    ''' its id in the row's FldsHidden comma list. It does nothing while loading.
    ''' </summary>
    Private Sub tvFldHidden_NodeCheckChanged(node As TreeNode) Handles tvFldHidden.NodeCheckChanged
        If Not bLoad Then Exit Sub
        If Mid(node.Name, 1, 1) = "T" Then
            PublicRight(tvFldHidden, node.Name)
        End If
        If Mid(node.Name, 1, 1) = "F" Then
            Dim strF As String = grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.FldsHidden)
            GetTvFlds(tvFldHidden, node.Name, strF)
            grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.FldsHidden) = strF
        End If
    End Sub

    ''' <summary>
    ''' The id is the key without its one-letter prefix, so "F12" gives "12". It is added to strItem
    ''' when the node is checked and removed when it is not.
    ''' </summary>
    Private Sub GetTvFlds(ByVal tv As ControlLibrary.MyNewTree, ByVal strKey As String, ByRef strItem As String)
        Dim bSel As Boolean = tv.GetNode(strKey).Checked
        Dim rid As String = Mid(strKey, 2)

        If bSel Then
            PubFunc.AppItemToList(rid, strItem, ",", False)
        Else
            PubFunc.RemoveItemFromList(rid, strItem, ",")
        End If
    End Sub

    ''' <summary>
    ''' Copies the table node's Checked state to each of its direct children.
    ''' </summary>
    Private Sub PublicRight(ByVal tv As ControlLibrary.MyNewTree, ByVal strKey As String)
        Dim bSel As Boolean = tv.Nodes(strKey).Checked
        Dim i As Integer
        Dim nodX As TreeNode
        For i = 0 To tv.Nodes(strKey).Nodes.Count - 1
            nodX = tv.Nodes(strKey).Nodes(i)
            nodX.Checked = bSel
        Next
    End Sub


    ''' <summary>
    ''' Same as the hidden-field tree, for the FldsEditable column.
    ''' </summary>
    Private Sub tvFldEdit_NodeCheckChanged(node As TreeNode) Handles tvFldEdit.NodeCheckChanged
        If bLoad = False Then Exit Sub
        If Mid(node.Name, 1, 1) = "T" Then
            PublicRight(tvFldEdit, node.Name)
        End If

        If Mid(node.Name, 1, 1) = "F" Then
            Dim strF As String = grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.FldsEditable)
            GetTvFlds(tvFldEdit, node.Name, strF)
            grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.FldsEditable) = strF
        End If
    End Sub


    ''' <summary>
    ''' Index 0 hides the tree and unchecks all of its checked nodes; after loading it also blanks
    ''' the row's FldsHidden list.
    ''' </summary>
    Private Sub cboHidden_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboHidden.SelectedIndexChanged
        '依据
        tvFldHidden.Visible = cboHidden.SelectedIndex <> 0
        If Not tvFldHidden.Visible And Not tvFldHidden.CheckedNodes Is Nothing Then
            Dim ary() As TreeNode = tvFldHidden.CheckedNodes
            Dim i As Integer
            For i = 0 To UBound(ary)
                ary(i).Checked = False
            Next
        End If

        If Not bLoad Then Exit Sub
        If cboHidden.SelectedIndex = 0 And Not IsNothing(grdAuth.CurrentRow) Then
            grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.FldsHidden) = ""
        End If
    End Sub


    ''' <summary>
    ''' Same as cboHidden, for the editable-field tree and FldsEditable.
    ''' </summary>
    Private Sub cboEdit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEdit.SelectedIndexChanged
        '依据
        tvFldEdit.Visible = cboEdit.SelectedIndex <> 0
        If Not tvFldEdit.Visible And Not tvFldEdit.CheckedNodes Is Nothing Then
            Dim ary() As TreeNode = tvFldEdit.CheckedNodes
            Dim i As Integer
            For i = 0 To UBound(ary)
                ary(i).Checked = False
            Next
        End If

        If Not bLoad Then Exit Sub
        If cboEdit.SelectedIndex = 0 And Not IsNothing(grdAuth.CurrentRow) Then
            grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.FldsEditable) = ""
        End If
    End Sub


    ''' <summary>
    ''' Writes SelfUpd after loading, and only when a current row exists.
    ''' </summary>
    Private Sub chkSelfUpd_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelfUpd.CheckedChanged
        If Not bLoad Then Exit Sub
        If Not IsNothing(grdAuth.CurrentRow) Then
            grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.SelfUpd) = chkSelfUpd.Checked
        End If
    End Sub


    ''' <summary>
    ''' Opens the expression dialog seeded with the current row's ExpDesc, ExpDts and ExpJoinCond.
    ''' If it returns True, the row receives the new description, data sets and join condition.
    ''' </summary>
    Private Sub btnSel_Click(sender As Object, e As EventArgs) Handles btnSel.Click
        If grdAuth.RowCount = 0 Then Exit Sub
        Dim expDataType As Enum_ExpDataType = Enum_ExpDataType.CESEnum_ExpDataType_Local
        Dim strExpDts As String
        Dim strExp As String = grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ExpDesc)
        strExpDts = grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ExpDts)
        Dim strExpJoinCond As String = grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ExpJoinCond)

        Dim bLinkTb As Boolean = False
        Dim en As Enum_ExpDataType = Enum_ExpDataType.CESEnum_ExpDataType_Remote
        If CMControl.ShowExpDialog(strExp, bLinkTb, en, Enum_esExpUseFor.CESEnum_esExpUseFor_Flow, expDataType, strExpDts, Me.RtId, DpiScaler.LocalizeText("25823"), False, 0, "", "", strExpJoinCond, True) Then
            txtExpDesc.Text = strExp
            grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ExpDesc) = txtExpDesc.Text
            ' ExpSpec is blanked whenever a new expression is chosen here.
            grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ExpSpec) = ""
            grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ExpDts) = strExpDts
            grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ExpJoinCond) = strExpJoinCond
        End If
    End Sub

    ''' <summary>
    ''' Only clicks in the Read column switch the tab.
    ''' </summary>
    Private Sub grdAuth_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdAuth.CellContentClick
        If grdAuth.RealColumnIndex(e.ColumnIndex) <> AuthColumn.Read Then Exit Sub
        ' EditedFormattedValue gives the box's new state before the cell commits. Under Option
        ' Compare Text, "true" also matches "True".
        Dim bShow As Boolean = IIf(grdAuth.EditedFormattedValue(e.RowIndex, AuthColumn.Read) = "true", True, False)
        ShowTab(bShow)
    End Sub

    ''' <summary>
    ''' Shows the tab and the side panel for the newly selected row, with bLoad False so the refill
    ''' does not write back into the row.
    ''' </summary>
    Private Sub grdAuth_SelectionChanged(sender As Object, e As EventArgs) Handles grdAuth.SelectionChanged
        If grdAuth.RowCount = 0 Then Exit Sub
        bLoad = False
        Dim bShow As Boolean = IIf(grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.Read) = "True", True, False)
        ShowTab(bShow)
        ShowDetail()
        bLoad = True
    End Sub
    ''' <summary>
    ''' TabPage1 for rows whose Read is on, TabPage3 otherwise.
    ''' </summary>
    Private Sub ShowTab(ByVal bShow As Boolean)
        If bShow Then
            TabControl1.SelectedTab = TabPage1
        Else
            TabControl1.SelectedTab = TabPage3
        End If
    End Sub

    ''' <summary>
    ''' Each combo change recomputes the whole ByFlds string from all five conditions.
    ''' </summary>
    Private Sub cboFld1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFld1.SelectedIndexChanged
        If Not bLoad Then Exit Sub
        grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ByFlds) = GetByFlds()
    End Sub

    Private Sub cboFld2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFld2.SelectedIndexChanged
        If Not bLoad Then Exit Sub
        grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ByFlds) = GetByFlds()
    End Sub

    Private Sub cboFld3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFld3.SelectedIndexChanged
        If Not bLoad Then Exit Sub
        grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ByFlds) = GetByFlds()
    End Sub

    Private Sub cboFld4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFld4.SelectedIndexChanged
        If Not bLoad Then Exit Sub
        grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.ByFlds) = GetByFlds()
    End Sub

    ''' <summary>
    ''' Clearing the department cell removes the restriction; GetAuth then stores DeptScope 0 and
    ''' empty names.
    ''' </summary>
    Private Sub frmDgn_TmpAuth_PopClear(a_row As Integer, a_col As Integer) Handles grdAuth.popClear
        grdAuth.Text(a_row, AuthColumn.DeptIds) = ""
        grdAuth.Text(a_row, AuthColumn.DeptNames) = DpiScaler.LocalizeText(52977)
    End Sub

    ''' <summary>
    ''' Opens the department picker for a role row. The result has the form "ids|names": for example
    ''' "12|Finance" gives DeptIds "12" and DeptNames "Finance". An empty result removes the
    ''' restriction and shows the placeholder.
    ''' </summary>
    Private Sub frmDgn_TmpAuth_Popup(sender As Object, e As ControlLibrary.BtnPopupEventArgs) Handles grdAuth.popup
        ' User rows (AuthType "1") cannot be limited to departments.
        If grdAuth.Text(e.RowIndex, AuthColumn.AuthType) = "1" Then Exit Sub
        Dim str As String = ""
        If SelectionDialogs.SelectDept(grdAuth.Text(e.RowIndex, AuthColumn.DeptIds), str, True, "", False, False, False, False) Then
            Dim strDeptId As String
            Dim strName As String = DpiScaler.LocalizeText(52977)
            If str.Length > 0 Then
                Dim ap() As String
                ap = Split(str, "|")
                strDeptId = ap(0).ToString
                strName = ap(1).ToString
            Else
                strDeptId = ""
            End If
            grdAuth.Text(e.RowIndex, AuthColumn.DeptIds) = strDeptId
            grdAuth.Text(e.RowIndex, AuthColumn.DeptNames) = strName
        End If
    End Sub

    ''' <summary>
    ''' Rows whose Read is not on cannot show TabPage1 or TabPage2; such a choice is switched to
    ''' TabPage3.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        Dim bShow As Boolean = IIf(grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.Read) = "True", True, False)
        If Not bShow And (TabControl1.SelectedTab Is TabPage1 Or TabControl1.SelectedTab Is TabPage2) Then
            TabControl1.SelectedTab = TabPage3
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the read-scope list whenever the current cell moves, so role rows and user rows
    ''' each offer their own scopes.
    ''' </summary>
    Private Sub grdAuth_CurrentCellChanged(sender As Object, e As EventArgs) Handles grdAuth.CurrentCellChanged
        If IsNumeric(grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.AuthType)) Then
            ClearGrid(CInt(grdAuth.Text(grdAuth.CurrentRowIndex, AuthColumn.AuthType)))
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the Advanced marker of the row being left, after its side-panel edits.
    ''' </summary>
    Private Sub grdAuth_RowLeave(sender As Object, e As DataGridViewCellEventArgs) Handles grdAuth.RowLeave
        GetAdvCond()
    End Sub
End Class
End Namespace
