' Wraps the shared selection and text-input dialogs so that each is one call, and maps field keys
' to localized display names. Each wrapper creates a new form, passes its arguments to the form's
' ShowAndReturn or ShowSelector, and treats only DialogResult.OK as success. Apart from InputText,
' which returns the entered text, the wrappers return just that Boolean, so any chosen value has
' to come back through the arguments handed to the form.
Option Compare Text
Imports ObtaTor

Friend Module SelectionDialogs
    Public Function SelectUser(Optional ByRef pErrMsg As String = "", Optional ByRef pUserinfo As UserSimples = Nothing, _
                              Optional ByVal pDeptNo As String = "", Optional ByVal pSelected_Mul As Integer = 0, _
                              Optional ByVal pSelectedUsers As String = "", Optional pExcludeLockUnused As Boolean = True) As Boolean '增加默认项目
        Dim fm As New FrmPub_SelectUser
        ' True only when the dialog closes with OK; any other result gives False, and the wrapper
        ' itself writes nothing to pErrMsg or pUserinfo.
        Dim b As Boolean = fm.ShowAndReturn(pErrMsg, pUserinfo, pDeptNo, pSelected_Mul, pSelectedUsers, pExcludeLockUnused).Equals(Windows.Forms.DialogResult.OK)
        fm = Nothing
        Return b
    End Function
    ''' <summary>
    ''' 选择人员角色
    ''' </summary>
    ''' <param name="pRole">选择到的角色</param>
    ''' <param name="pUserinfo">用户默认值</param>
    ''' <param name="pMsg">消息或错误</param>
    Public Function SelectRole(ByRef pRole As String, ByRef pUserinfo As UserSimples, Optional ByVal pMsg As String = "") As Boolean
        Dim f As New frmPub_SelectRole
        ' pMsg is taken by value, so nothing the dialog writes to it reaches the caller.
        Dim b As Boolean = f.ShowAndReturn(pRole, pUserinfo, pMsg).Equals(Windows.Forms.DialogResult.OK)
        f = Nothing
        Return b
    End Function
    ''' <summary>
    ''' 选择部门返回部门名与部门编号
    ''' </summary>
    ''' <param name="pMultiSelect">是否选择多个部门</param>
    ''' <param name="pDeptNo">编号</param>
    Public Function SelectDept(ByRef pMultiSelect As String, ByRef pDeptNo As String, _
                     Optional pIsAll As Boolean = True, Optional uPrams As String = "", _
                     Optional pLockNoUse As Boolean = False, Optional ByRef pIsCancel As Boolean = False, Optional pExtendCol As Boolean = False, _
                     Optional pExcludeChild As Boolean = False) As Boolean
        Dim f As New FrmPub_SelectDept
        ' All eight options go straight to the dialog; the wrapper adds only the OK check.
        Dim b As Boolean = f.ShowAndReturn(pMultiSelect, pDeptNo, pIsAll, uPrams, pLockNoUse, pIsCancel, pExtendCol, pExcludeChild).Equals(Windows.Forms.DialogResult.OK)
        f = Nothing
        Return b
    End Function
    ''' <summary>
    ''' 选择树
    ''' </summary>
    ''' <param name="pTreeType">指定树类型，为2时使用pTreeDefineKeyValue</param>
    ''' <param name="pCutType">指定剪切类型,电子章2018年加入</param>
    ''' <param name="pTreeDefineKeyValue">指定树Key值，常用如"IDXC_GOODSREPORT"</param>
    Public Function SelectTree(ByRef pTreeType As Integer, ByRef pCutType As Integer, _
                         ByRef pTreeDefineKeyValue As String, _
                         ByRef pDefaultTreeName As String) As Boolean
        Dim f As New frmPub_SelectTree
        ' Any result other than OK, including Cancel, gives False.
        If f.ShowAndReturn(pTreeType, pCutType, pTreeDefineKeyValue, pDefaultTreeName) = Windows.Forms.DialogResult.OK Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' 输入框
    ''' </summary>
    ''' <param name="pTitle">窗体标题</param>
    ''' <param name="pDefault">默认值</param>
    Public Function InputText(ByVal pTitle As String, Optional ByVal pDefault As String = "", _
                     Optional ByVal pRetDef As String = "", _
                     Optional ByVal pTitleDesc As String = "", Optional ByVal pIsMemo As Boolean = False, _
                     Optional ByVal pPswdChar As Boolean = False, Optional ByRef pRetSuc As Boolean = False) As String
        Dim f As New FrmPubInput
        ' pRetDef is a by-value copy, so the text returned on OK is whatever the dialog left in
        ' that copy, starting from the caller's value. On any other result the function returns ""
        ' with pRetSuc False, which is how callers tell a cancel from an empty entry.
        If f.ShowAndReturn(pTitle, pDefault, pRetDef, pTitleDesc, pIsMemo, pPswdChar) = Windows.Forms.DialogResult.OK Then
            InputText = pRetDef
            pRetSuc = True
        Else
            InputText = ""
            pRetSuc = False
        End If
        f = Nothing
    End Function
    ''' <param name="pAddress">选择到的目标</param>
    Public Function SelectItem(ByRef pAddress As String, Optional ByVal pMultiSelect As Boolean = False, Optional ByVal pSelectArea As Boolean = True, _
                         Optional ByVal pOnlyRCheck As Boolean = False, Optional ByVal pDesc As String = "", _
                         Optional ByVal pMsg As String = "", Optional ByVal pTitle As String = "", _
                         Optional ByVal pFilter As String = "") As Boolean
        Dim f As New UserSelectDialog
        ' True only for OK; the target text reaches the caller only through pAddress.
        If f.ShowSelector(pAddress, pMultiSelect, pSelectArea, pOnlyRCheck, pDesc, pMsg, pTitle, pFilter) = Windows.Forms.DialogResult.OK Then
            Return True
        End If
        f = Nothing
        Return False
    End Function
    Public Function SelectDataFilter(ByVal pTarget As String, ByRef pResHash As String, ByVal pType As CESEnum_DataTvType, ByVal pAllInfo As Object) As Boolean
        Dim f As New frmDat_ManageFilters, df As CESType_DataFilter = Nothing
        ' The saved data queries of the target's tree kind; pAllInfo is the host id, pResHash gets the filter XML.
        Dim tp As CesEnum_FilterType = If(pType <= CESEnum_DataTvType.Todo OrElse pType = CESEnum_DataTvType.TodoReadOnly, CesEnum_FilterType.CesTodo, If(pType <= CESEnum_DataTvType.Done, CesEnum_FilterType.CesDone, If(pType = CESEnum_DataTvType.View, CesEnum_FilterType.CesView, CesEnum_FilterType.CesTmp)))
        ' Val takes the leading number in pAllInfo's text and yields 0 when there is none. df is
        ' read only after OK, when the dialog is expected to have filled it; on any other result
        ' pResHash keeps its value.
        Dim b As Boolean = f.ShowAndReturn(pTarget, tp, CInt(Val(pAllInfo)), df) = System.Windows.Forms.DialogResult.OK
        If b Then pResHash = df.DataFilter
        f = Nothing
        Return b
    End Function
    ''' <summary>
    ''' 返回选择的对象名
    ''' </summary>
    Public Function GetFieldDisplayName(pAssistName As String) As String
        ' Keys match regardless of case, and unknown keys return "". RCDESC and WIDESC share one
        ' resource, as do REPLACERNAME_LSTFILL and COMBYNAME_A, and only PRINTFREQUENCY passes a
        ' fallback text to LocalizeText.
        Select Case UCase(pAssistName)
            Case "DATATABLE"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5409")
            Case "LOCKSTATE"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5410")
            Case "LSTFILLERNAME"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5411")
            Case "FILLDATE"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5412")
            Case "FILLUSERNAME"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5413")
            Case "FILLDEPTNAME"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5414")
            Case "RCDESC"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5427")
            Case "PRINTTIME"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5423")
            Case "LSTFILLDATE"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5424")
            Case "REPLACERNAME_LSTFILL"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5425")
            Case "TNAME"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5403")
            Case "CREBYNAME"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5404")
            Case "CREDATE"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5405")
            Case "WIDESC"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5427")
            Case "DLDATE"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5407")
            Case "COMDATE"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5408")
            Case "COMBYNAME_A"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5425")
            Case "PRINTFREQUENCY"
                GetFieldDisplayName = DpiScaler.LocalizeText("R5426", "打印次数")
            Case Else
                GetFieldDisplayName = ""
        End Select
    End Function
    Public Structure TextTriple
        Public Key As String
        Public Text As String
        Public [Alias] As String
    End Structure
End Module
