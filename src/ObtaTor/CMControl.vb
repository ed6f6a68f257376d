' Shared entry points that each open one dialog, hand it the caller's arguments, and mostly report
' whether the user closed it with OK, while ByRef arguments carry edited values back to the
' caller. Connect stores the session objects in SessionContext, and PopOCR, PopApi and
' Show2dBarcodeDialog later read connection and login state from there. The Simple and Select list
' and tree variants fill in fixed defaults and funnel into PopListCore and PopTreeCore. Two shared
' forms live for the whole class: a waiting-message window that BeginShowMsg shows and EndShowMsg
' hides, and a debug form that Connect uses as a font reference for DPI decisions.
Option Compare Text
Imports ESCore3_x64
Imports ClESRule_x64
Imports CLDBCommon_x64
Imports Ocx11_x64
Imports EsBarcode_x64

Namespace ObtaTor
Public Class CMControl

    ''' <summary>
    ''' Returns True only when the expression dialog ends with OK; in every other case the function
    ''' keeps its default of False. The ByRef arguments exp, changed, dataType, expText and extra
    ''' are handed to the form by reference, so edits come back to the caller. The form also
    ''' receives a fixed empty string between tag and extra, which callers cannot set.
    ''' </summary>
    Friend Shared Function ShowExpDialog(ByRef exp As String, Optional ByRef changed As Boolean = False _
                                         , Optional ByRef dataType As Enum_ExpDataType = Enum_ExpDataType.None _
                                         , Optional ByVal useFor As Enum_esExpUseFor = Enum_esExpUseFor.General _
                                         , Optional ByVal expectedType As Enum_ExpDataType = Enum_ExpDataType.Any _
                                         , Optional ByRef expText As String = "", Optional ByVal rtId As String = "" _
                                         , Optional ByVal sheetName As String = "", Optional ByVal isReadOnly As Boolean = False _
                                         , Optional ByVal fieldIndex As Integer = 0, Optional ByVal filter As String = "" _
                                         , Optional ByVal tag As String = "", Optional ByRef extra As String = "" _
                                         , Optional ByVal hideConst As Boolean = False) As Boolean

        Dim frm As New frmDgn_Exp
        If frm.ShowAndReturn(exp, changed, dataType, useFor, expectedType, expText, rtId, sheetName, isReadOnly, fieldIndex, filter, tag, "", extra, hideConst) = DialogResult.OK Then
            ShowExpDialog = True
        End If
        frm = Nothing

    End Function

    ''' <summary>
    ''' Opens the workflow designer for the given template id and name. Callers get no indication of
    ''' how the designer was closed.
    ''' </summary>
    Public Shared Sub ShowWorkFlow(ByVal rtId As String, ByVal rtName As String)

        Dim frm As New WorkflowDesignerForm
        If frm.ShowAndReturn(rtId, rtName) = DialogResult.OK Then

        End If

    End Sub

    ''' <summary>
    ''' Returns True when the template properties dialog ends with OK. tabIndex is passed through as
    ''' the form's first argument, and rtName is handed over by reference.
    ''' </summary>
    Public Shared Function TmpProp(ByVal rtId As String, ByRef rtName As String, Optional ByVal tabIndex As Integer = 0) As Boolean

        Dim frm As New frmDgn_TmpProp
        TmpProp = (frm.ShowAndReturn(tabIndex, rtId, rtName) = DialogResult.OK)
        frm = Nothing

    End Function

    Public Shared Function ShowOperationGroup(ByVal rtId As String, ByVal rtName As String) As Boolean

        Dim frm As New frmDgn_OpGrp
        ShowOperationGroup = (frm.ShowAndReturn(rtId, rtName) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' Wraps ShowTables with throwaway locals, so the ids to delete are discarded and only the
    ''' table-range-changed flag reaches the caller.
    ''' </summary>
    Friend Shared Function ShowTablesByRtId(ByVal rtId As String) As Boolean

        Dim deleteIds As String = ""
        Dim tabRngChanged As Boolean = False
        ShowTablesByRtId = ShowTables(rtId, deleteIds, tabRngChanged, 0)

    End Function

    ''' <summary>
    ''' The result is the tabRngChanged flag as it stands after the dialog, not the DialogResult.
    ''' Because the flag is ByRef, a caller who passes True gets True back unless the dialog itself
    ''' clears it. deleteIds is also handed to the form by reference.
    ''' </summary>
    Public Shared Function ShowTables(ByVal rtId As String, ByRef deleteIds As String, ByRef tabRngChanged As Boolean, Optional ByVal toRtfId As Integer = 0) As Boolean

        Dim frm As New AttchFieldDialog
        frm.ShowAndReturnSelection(rtId, deleteIds, tabRngChanged, toRtfId)
        ShowTables = tabRngChanged
        frm = Nothing

    End Function

    ''' <summary>
    ''' Opens the list dropdown by standard name alone, with no template, key, connection or list
    ''' object, single selection and limitNum -1. The chosen items go into a local array and are
    ''' dropped, so only the OK result is returned.
    ''' </summary>
    Friend Shared Function PopListSimple(ByVal stdName As String) As Boolean

        Dim selectedItems As String(,) = Nothing
        Return PopListCore("", "", stdName, "", "", "", False, "", Nothing, Nothing, selectedItems, 1, -1, False, "")

    End Function

    ''' <summary>
    ''' Uses the same defaults as PopListSimple but returns the chosen rows through selectedItems
    ''' and accepts an optional listFill spec.
    ''' </summary>
    Friend Shared Function PopListSelect(ByVal stdName As String, ByRef selectedItems As String(,), Optional ByVal listFill As String = "") As Boolean

        Return PopListCore("", "", stdName, "", "", listFill, False, "", Nothing, Nothing, selectedItems, 1, -1, False, "")

    End Function

    ''' <summary>
    ''' The standard name is taken from list.Name, so list must be an object; passing Nothing raises
    ''' a NullReferenceException before any dialog opens.
    ''' </summary>
    Public Shared Function PopList(ByVal rtId As String, ByVal kk As String, ByVal v As String, ByVal spec As String, ByVal listFill As String _
                                   , ByVal multiSelect As Boolean, ByVal grpSpec As String, ByVal conn As String, ByVal list As ESStdList _
                                   , ByRef selectedItems As String(,), Optional ByVal distinctFromSelf As Integer = 1 _
                                   , Optional ByVal limitNum As Integer = -1, Optional ByVal mergeFill As Boolean = False _
                                   , Optional ByVal separatorChar As String = "") As Boolean

        Return PopListCore(rtId, kk, list.Name, v, spec, listFill, multiSelect, grpSpec, conn, list, selectedItems, distinctFromSelf, limitNum, mergeFill, separatorChar)

    End Function

    ''' <summary>
    ''' Places the dropdown at 0,0, using the form's own Width as the width and 0 as the height.
    ''' Returns True only on OK, with the choice coming back through selectedItems.
    ''' </summary>
    Friend Shared Function PopListCore(ByVal rtId As String, ByVal kk As String, ByVal stdName As String, ByVal v As String, ByVal spec As String _
                                       , ByVal listFill As String, ByVal multiSelect As Boolean, ByVal grpSpec As String, ByVal conn As String _
                                       , ByVal list As ESStdList, ByRef selectedItems As String(,), Optional ByVal distinctFromSelf As Integer = 1 _
                                       , Optional ByVal limitNum As Integer = -1, Optional ByVal mergeFill As Boolean = False _
                                       , Optional ByVal separatorChar As String = "") As Boolean

        Dim frm As New frmRun_ListDropdown
        PopListCore = (frm.ShowAndReturn(0, 0, frm.Width, 0, rtId, kk, stdName, v, spec, listFill, multiSelect, grpSpec, conn, list, selectedItems, limitNum, mergeFill, separatorChar) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' Opens the tree picker by standard name with return type 0, separate fill on and single
    ''' selection. The chosen value goes into a local and is discarded.
    ''' </summary>
    Friend Shared Function PopTreeSimple(ByVal stdName As String) As Boolean

        Dim selectedItems As String = ""
        Return PopTreeCore("", stdName, "", 0, Nothing, Nothing, selectedItems, True, False, "", False, False, False)

    End Function

    ''' <summary>
    ''' Uses the same defaults as PopTreeSimple but returns the chosen value through selectedItems.
    ''' </summary>
    Friend Shared Function PopTreeSelect(ByVal stdName As String, ByRef selectedItems As String) As Boolean

        Return PopTreeCore("", stdName, "", 0, Nothing, Nothing, selectedItems, True, False, "", False, False, False)

    End Function

    ''' <summary>
    ''' The standard name comes from tree.Name, so tree must not be Nothing. All other arguments are
    ''' passed through to PopTreeCore unchanged.
    ''' </summary>
    Public Shared Function PopTree(ByVal rtId As String, ByVal v As String, ByVal treeRtnType As Integer, ByVal conn As String, ByVal tree As ESStdTree _
                                   , ByRef selectedItems As String, ByVal treeSeparateFill As Boolean, ByVal multiSelect As Boolean, ByVal kk As String _
                                   , Optional ByVal CheckDescendant As Boolean = False, Optional ByVal stdMia As Boolean = False _
                                   , Optional ByVal sortByNode As Boolean = False) As Boolean

        Return PopTreeCore(rtId, tree.Name, v, treeRtnType, conn, tree, selectedItems, treeSeparateFill, multiSelect, kk, CheckDescendant, stdMia, sortByNode)

    End Function

    ''' <summary>
    ''' Returns True only when the tree picker's ShowPicker ends with OK. selectedItems is handed
    ''' over by reference so the selection comes back to the caller.
    ''' </summary>
    Friend Shared Function PopTreeCore(ByVal rtId As String, ByVal stdName As String, ByVal v As String, ByVal treeRtnType As Integer _
                                       , ByVal conn As String, ByVal tree As ESStdTree, ByRef selectedItems As String _
                                       , Optional ByVal treeSeparateFill As Boolean = True, Optional ByVal multiSelect As Boolean = False _
                                       , Optional ByVal kk As String = "", Optional ByVal checkDescendant As Boolean = False _
                                       , Optional ByVal stdMia As Boolean = False, Optional ByVal sortByNode As Boolean = False) As Boolean

        Dim frm As New TreePickerDialog
        PopTreeCore = (frm.ShowPicker(rtId, stdName, v, treeRtnType, conn, tree, selectedItems, treeSeparateFill, multiSelect, kk, checkDescendant, stdMia, sortByNode) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' Unlike the other wrappers, this returns the reader form's own result directly instead of
    ''' comparing it with DialogResult.OK. The info hashtable is ByRef so the form can hand back
    ''' what it read.
    ''' </summary>
    Public Shared Function PopIdCardReader(ByVal path As String, ByRef info As Hashtable) As Boolean

        Dim frm As New ESIDCardReader.IdCardReaderForm
        PopIdCardReader = frm.showAndReturn(path, info)
        frm = Nothing

    End Function

    ''' <summary>
    ''' Connects an OCR repository to the session connection from SessionContext, then loads the
    ''' standard named stdName. The ESStdOCR created first is replaced by GetOne's result, and that
    ''' loaded standard is what the form receives.
    ''' </summary>
    Public Shared Function PopOCR(ByVal stdName As String) As Object

        Dim frm As frmRun_PopOcr
        Dim std As ESStdOCR
        Dim repo As New ESStdOCRRepo
        std = New ESStdOCR
        repo.Connect(SessionContext.ConnState, "", "")
        std = repo.GetOne(stdName)
        frm = New frmRun_PopOcr
        frm.ShowAndReturn(std)
        frm = Nothing

    End Function

    ''' <summary>
    ''' Runs the named web API through a repository connected on the session connection state and
    ''' passes whatever Execute returns to ErrorControl.EchoCustomMsg.
    ''' </summary>
    Public Shared Function PopApi(ByVal stdName As String) As Object

        Dim repo As New ESWebApiRepo
        repo.Connect(SessionContext.ConnState, "", "")
        ErrorControl.EchoCustomMsg(repo.Execute(stdName))

    End Function

    ''' <summary>
    ''' Returns True on OK. classId, parentClassId and className are handed to the form by
    ''' reference.
    ''' </summary>
    Friend Shared Function ShowTmpClassDialog(ByRef classId As Integer, ByRef parentClassId As Integer, ByRef className As String) As Boolean

        Dim frm As New frmDgn_TmpClass
        ShowTmpClassDialog = (frm.ShowAndReturn(classId, parentClassId, className) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' With no arguments, opens the standard class dialog with ids 0 and stdType None. The ids and
    ''' className are handed to the form by reference.
    ''' </summary>
    Friend Shared Function ShowStdClassDialog(Optional ByRef classId As Integer = 0, Optional ByRef parentClassId As Integer = 0 _
                                              , Optional ByVal stdType As CESEnum_StdType = CESEnum_StdType.None _
                                              , Optional ByRef className As String = "") As Boolean

        Dim frm As New frmAdm_StdClass
        ShowStdClassDialog = (frm.ShowAndReturn(classId, parentClassId, stdType, className) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' stdId, stdName and changed are handed to the form by reference. allowNew and filter are
    ''' passed straight through.
    ''' </summary>
    Friend Shared Function ShowSelectStdDialog(ByVal stdType As CESEnum_StdType, ByRef stdId As Integer, ByRef stdName As String _
                                               , Optional ByVal filter As String = "", Optional ByVal allowNew As Boolean = False _
                                               , Optional ByRef changed As Boolean = False) As Boolean

        Dim frm As New frmDgn_SelectStdClass
        ShowSelectStdDialog = (frm.ShowAndReturn(stdType, stdId, stdName, filter, allowNew, changed) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' Uses the class form from the ExcelUI namespace. It is otherwise the same pattern as
    ''' ShowTmpClassDialog, with the ids and name passed ByRef.
    ''' </summary>
    Friend Shared Function ShowWebApiClassDialog(Optional ByRef classId As Integer = 0, Optional ByRef parentClassId As Integer = 0 _
                                                 , Optional ByRef className As String = "") As Boolean

        Dim frm As New ExcelUI.frmAdm_WebApiClass
        ShowWebApiClassDialog = (frm.ShowAndReturn(classId, parentClassId, className) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' apiId, apiName and changed are handed to the form by reference. The result is True only on
    ''' OK.
    ''' </summary>
    Friend Shared Function ShowSelectWebApiDialog(ByRef apiId As Integer, ByRef apiName As String, Optional ByVal filter As String = "" _
                                                  , Optional ByVal allowNew As Boolean = False, Optional ByRef changed As Boolean = False) As Boolean

        Dim frm As New frmDgn_SelectWebApiClass
        ShowSelectWebApiDialog = (frm.ShowAndReturn(apiId, apiName, filter, allowNew, changed) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' This method and the standard-editor dialogs after it all share one pattern: the name and
    ''' classId go in, changed comes back ByRef, and True means OK.
    ''' </summary>
    Friend Shared Function ShowStdAutoIdDialog(Optional ByVal stdName As String = "", Optional ByVal classId As Integer = 0 _
                                               , Optional ByRef changed As Boolean = False) As Boolean

        Dim frm As New frmAdm_StdAutoId
        ShowStdAutoIdDialog = (frm.ShowAndReturn(stdName, classId, changed) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' Same pattern as ShowStdAutoIdDialog, for the dropdown standard editor.
    ''' </summary>
    Friend Shared Function ShowStdDropdownDialog(Optional ByVal stdName As String = "", Optional ByVal classId As Integer = 0 _
                                                 , Optional ByRef changed As Boolean = False) As Boolean

        Dim frm As New frmAdm_StdDropdown
        ShowStdDropdownDialog = (frm.ShowAndReturn(stdName, classId, changed) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' Same pattern, for the form control standard editor.
    ''' </summary>
    Friend Shared Function ShowFormControlDialog(Optional ByVal stdName As String = "", Optional ByVal classId As Integer = 0 _
                                                 , Optional ByRef changed As Boolean = False) As Boolean

        Dim frm As New frmAdm_StdFormControl
        ShowFormControlDialog = (frm.ShowAndReturn(stdName, classId, changed) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' Same pattern, for the tree standard editor.
    ''' </summary>
    Friend Shared Function ShowStdTreeDialog(Optional ByVal stdName As String = "", Optional ByVal classId As Integer = 0 _
                                             , Optional ByRef changed As Boolean = False) As Boolean

        Dim frm As New frmAdm_StdTree
        ShowStdTreeDialog = (frm.ShowAndReturn(stdName, classId, changed) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' Same pattern, for the list standard editor.
    ''' </summary>
    Friend Shared Function ShowStdListDialog(Optional ByVal stdName As String = "", Optional ByVal classId As Integer = 0 _
                                             , Optional ByRef changed As Boolean = False) As Boolean

        Dim frm As New frmAdm_StdList
        ShowStdListDialog = (frm.ShowAndReturn(stdName, classId, changed) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' Same pattern, keyed by API name, for creating a web API entry.
    ''' </summary>
    Friend Shared Function ShowWebApiNewDialog(Optional ByVal apiName As String = "", Optional ByVal classId As Integer = 0 _
                                               , Optional ByRef changed As Boolean = False) As Boolean

        Dim frm As New frmAdm_WebApiNew
        ShowWebApiNewDialog = (frm.ShowAndReturn(apiName, classId, changed) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' The dialog opens only when the logged-in session's feature level is at least 2. For example,
    ''' at level 1 nothing is shown and the function falls through to its default of False. When it
    ''' does open, the form's ShowAndReturn result is returned directly, and an empty string is
    ''' passed as its last argument.
    ''' </summary>
    Friend Shared Function Show2dBarcodeDialog(Optional ByVal stdId As Integer = 0, Optional ByVal classId As Integer = 0 _
                                               , Optional ByRef changed As Boolean = False) As Boolean

        If SessionContext.ConnState.loginInfo.feature >= 2 Then
            Dim frm As New frmAdm_Std2dBarcode
            Return frm.ShowAndReturn(stdId, classId, changed, "")
        End If

    End Function

    ''' <summary>
    ''' classId, className and classPath come back ByRef. allowNew, showAll and filter control what
    ''' the form offers.
    ''' </summary>
    Friend Shared Function ShowSelectTmpClassDialog(ByRef classId As Integer, ByRef className As String, ByRef classPath As String _
                                                    , ByVal allowNew As Boolean, ByVal showAll As Boolean, ByVal filter As String) As Boolean

        Dim frm As New frmDgn_selectTmpClass
        ShowSelectTmpClassDialog = (frm.ShowAndReturn(classId, className, classPath, allowNew, showAll, filter) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' tableName, changed and fieldNames are ByRef. Every argument is optional, so a bare call
    ''' opens the single-select table picker with no fields, views or filter.
    ''' </summary>
    Friend Shared Function ShowStdDropDownSelTableDialog(Optional ByRef tableName As String = "", Optional ByVal showFields As Boolean = False _
                                                         , Optional ByVal showViews As Boolean = False, Optional ByVal multiSelect As Boolean = False _
                                                         , Optional ByRef changed As Boolean = False, Optional ByVal filter As String = "" _
                                                         , Optional ByVal isReadOnly As Boolean = False, Optional ByRef fieldNames As String = "") As Boolean

        Dim frm As New ExcelUI.frmAdm_StdDropDown_SelTable
        ShowStdDropDownSelTableDialog = (frm.ShowAndReturn(tableName, showFields, showViews, multiSelect, changed, filter, isReadOnly, fieldNames) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' The new template id comes back through rtIdNew.
    ''' </summary>
    Friend Shared Function ShowTmpSaveAsDialog(ByVal rtId As String, ByRef rtIdNew As String) As Boolean

        Dim frm As New frmDgn_TmpSaveAs
        ShowTmpSaveAsDialog = (frm.ShowAndReturn(rtId, rtIdNew) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' filter is handed to the form by reference. rtn is overwritten by the dialog result before it
    ''' is returned.
    ''' </summary>
    Friend Shared Function ShowSaveFilterDialog(ByRef filter As CESType_DataFilter) As Boolean

        Dim frm As frmDat_SaveFilter
        Dim rtn As Boolean = True
        frm = New frmDat_SaveFilter
        rtn = (frm.ShowAndReturn(filter) = DialogResult.OK)
        frm = Nothing
        Return rtn

    End Function

    ''' <summary>
    ''' tmps and recRtIds describe what the form offers, and the chosen template comes back through
    ''' rtId and rtName.
    ''' </summary>
    Public Shared Function ShowForm_SelectTmpToFill(ByVal tmps As TemplateList, ByVal recRtIds As String, ByRef rtId As String, ByRef rtName As String _
                                                    , Optional ByVal multiSelect As Boolean = False) As Boolean

        Dim frm As New frmDgn_TmpSelect
        ShowForm_SelectTmpToFill = (frm.ShowAndReturn(tmps, recRtIds, rtId, rtName, multiSelect) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' Chooses the standard type from the field's flags in a fixed order, and the first flag that
    ''' is set wins. For example, a field marked as both signature and OCR opens as Signature. With
    ''' no field, or with none of the three flags set, the type stays None.
    ''' </summary>
    Friend Shared Function ShowRtFieldInputDialog(ByRef stdName As String, ByRef stdKind As String, ByRef stdId As Integer _
                                                  , ByRef fillSpec As String, ByRef extSpec As String _
                                                  , Optional ByVal field As ESRtField = Nothing) As Boolean

        Dim frm As New StdSelectDialog
        Dim stdType As CESEnum_StdType = CESEnum_StdType.None
        If field IsNot Nothing Then
            If field.Is2dBarcode Then
                stdType = CESEnum_StdType.Barcode2d
            ElseIf field.IsSignature Then
                stdType = CESEnum_StdType.Signature
            ElseIf field.IsOCR Then
                stdType = CESEnum_StdType.OCR
            End If
        End If
        ShowRtFieldInputDialog = (frm.ShowSelector(stdType, stdName, stdKind, stdId, fillSpec, extSpec) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' The rows shown come from dt, and the choice comes back through selected.
    ''' </summary>
    Friend Shared Function ShowObjectSelectDialog(ByVal dt As DataTable, ByVal multiSelect As Boolean, ByVal caption As String _
                                                  , ByRef selected As String, Optional ByVal filter As String = "") As Boolean

        Dim frm As New frmDgn_SelectObject
        ShowObjectSelectDialog = (frm.ShowAndReturn(dt, multiSelect, caption, selected, filter) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' autoId is handed to the init dialog by reference, so the form can return an updated
    ''' ESStdAutoId.
    ''' </summary>
    Friend Shared Function ShowAutoIdDialog(ByVal stdName As String, ByVal caption As String, ByRef autoId As ESStdAutoId) As Boolean

        Dim frm As New InitAutoIdDialog
        ShowAutoIdDialog = (frm.ShowInitDialog(stdName, caption, autoId) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' counterId, counterName and changed are handed to ViewDefineForm.ShowEditor by reference.
    ''' allowEdit defaults to True.
    ''' </summary>
    Friend Shared Function ShowCounterDialog(Optional ByRef counterId As Integer = 0, Optional ByRef counterName As String = "" _
                                             , Optional ByVal allowEdit As Boolean = True, Optional ByVal classId As Integer = 0 _
                                             , Optional ByRef changed As Boolean = False) As Boolean

        Dim frm As New ViewDefineForm
        ShowCounterDialog = (frm.ShowEditor(counterId, counterName, allowEdit, classId, changed) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' Both forms are created once for the class and reused. frmDbg serves as the waiting-message
    ''' window and as the form DpiHelper measures in Connect, and frmDebug is the font reference for
    ''' the DPI checks.
    ''' </summary>
    Private Shared frmDbg As New frmPub_WaitingMessage
    Private Shared frmDebug As New frmDgn_Debug

    ''' <summary>
    ''' Copies each session object into SessionContext before anything else, so that later UI
    ''' settings and dialogs find them in place. It then aligns this library's DPI scaling with the
    ''' host's ES2011UseDpi flag.
    ''' </summary>
    Public Shared Sub Connect(ByVal conn As CESTypeConnState, ByVal xlProp As MireVikProp _
                              , ByVal esm As FieldStore, ByVal user As ESUser _
                              , ByVal home As ESHome, ByVal userOption As CESType_UserOption _
                              , ByVal aclRule As CESType_AclRule _
                              , ByVal ES2011UseDpi As Boolean, ByVal ES2011fDpi As Single)


        SessionContext.ConnState = conn
        SessionContext.PropSettings = xlProp
        SessionContext.Esm = esm
        SessionContext.User = user
        SessionContext.Home = home
        SessionContext.UserOption = userOption
        SessionContext.AclRule = aclRule

        SessionContext.FeatureItem = "示例甲公司,示例乙公司,示例丙公司"
        ' Loads UI settings only after SessionContext has been filled.
        SettingXmlHelper.GetUiSetting()

        '与ES2011 的DPI值同步
        MetroFramework.DpiHelper.GetDpi(frmDbg)
        ' Extra scaling switches are considered only when the host's DPI flag differs from the
        ' detected one and detection says DPI scaling is on. If frmDebug uses a system font under
        ' 8 pt, Metro forms are scaled. If its font is exactly 9 pt, Dpi*10 is compared with the
        ' form's AutoScale width, and a gap of 5 or more turns on the forms fallback; for example,
        ' a Dpi of 1.5 gives 15, and against a width of 9 the gap of 6 qualifies.
        If ES2011UseDpi <> MetroFramework.DpiHelper.UseDpi Then
            Dim frm As MetroFramework.Forms.MetroForm = frmDebug
            If MetroFramework.DpiHelper.UseDpi Then
                If frm.Font.IsSystemFont AndAlso frm.Font.Size < 8 Then
                    DpiScaler.ScaleMetroForms = True
                ElseIf frm.Font.Size = 9 Then
                    Dim scale As Double = MetroFramework.DpiHelper.Dpi * 10
                    Dim orgScale As Single = frm.CurrentAutoScaleDimensions.Width
                    If scale - orgScale >= 5 Then
                        DpiScaler.ScaleFormsFallback = True
                    End If
                End If
            End If
        End If
        ' Whatever branch ran above, DpiScaler always receives the detected values. This method
        ' only ever sets the two extra switches to True.
        DpiScaler.UseDpiScaling = MetroFramework.DpiHelper.UseDpi
        DpiScaler.DpiScale = MetroFramework.DpiHelper.Dpi
        DpiScaler.DpiX = MetroFramework.DpiHelper.DpiX
        DpiScaler.DpiY = MetroFramework.DpiHelper.DpiY

    End Sub

    ''' <summary>
    ''' 在Excel中显示打印结果
    ''' </summary>
    Public Shared Sub CasePrint(ByVal options As String, ByVal tpXml As String, ByVal rcXml As String, ByVal propXml As String, ByVal shapeXml As String _
                                , ByVal printerName As String, ByRef printed As Boolean)

        ' printed is handed to the preview form by reference, which is how the caller learns the
        ' outcome.
        Dim frmSavePrint As New PrintPreviewForm

        frmSavePrint.ShowPreview(options, tpXml, rcXml, propXml, shapeXml, printerName, printed)
        frmSavePrint = Nothing

    End Sub

    ''' <summary>
    ''' The print options come back through printOptions, and the result is True only on OK.
    ''' </summary>
    Public Shared Function ShowForm_PrePrint(ByRef printOptions As String) As Boolean

        ShowForm_PrePrint = False

        Dim frm As New frmRun_PrePrint
        Dim rtn As DialogResult = frm.ShowAndReturn(printOptions)

        If rtn = Windows.Forms.DialogResult.OK Then
            ShowForm_PrePrint = True
        End If
        frm = Nothing

    End Function

    ''' <summary>
    ''' fldIds and fldNames carry the selection in both directions. Selection defaults to multiple,
    ''' and DetailNumOnly is passed straight through.
    ''' </summary>
    Public Shared Function ShowSelFlds(ByVal rtId As String, ByVal caption As String, ByRef fldIds As String, ByRef fldNames As String _
                                       , Optional DetailNumOnly As Boolean = False, Optional ByVal MultiSel As Boolean = True) As Boolean

        Dim frm As New FieldPickerDialog

        ShowSelFlds = (frm.ShowAndReturn(rtId, caption, fldIds, fldNames, DetailNumOnly, MultiSel) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' paperName and paperNo are handed to the paper dialog by reference.
    ''' </summary>
    Public Shared Function ShowPrintPaper(ByRef paperName As String, ByRef paperNo As Integer) As Boolean

        Dim frm As New PaperSelectForm
        ShowPrintPaper = (frm.ShowPaperDialog(paperName, paperNo) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' Both localExp and exp are ByRef, so the expression dialog can return edited text for each.
    ''' </summary>
    Public Shared Sub ShowPrintExp(ByVal rtId As String, ByRef localExp As String, ByRef exp As String)

        Dim frm As New PrintExpressionForm
        frm.ShowExpressionDialog(rtId, localExp, exp)
        frm = Nothing

    End Sub


    ''' <summary>
    ''' Returns the raw DialogResult rather than a Boolean, so callers can tell the different close
    ''' results apart. pagerChanged comes back ByRef.
    ''' </summary>
    Public Shared Function ShowPropSetup(ByVal rtId As String, ByVal sheetName As String, ByVal sheetNo As String, ByVal which As Integer _
                                         , ByVal propRoot As Xml.XmlElement, ByVal sheetNode As Xml.XmlElement _
                                         , ByRef pagerChanged As Boolean) As DialogResult

        Dim frm As New PageSetupDialog

        Return frm.ShowModal(rtId, sheetName, sheetNo, which, propRoot, sheetNode, pagerChanged)

    End Function

    ''' <summary>
    ''' Hides the debug form.
    ''' </summary>
    Public Shared Sub ShowDebugMsg(ByVal msg As String)
        frmDebug.Visible = False
    End Sub

    Public Shared Sub SetDebugWindowVisible()
    End Sub

    ''' <summary>
    ''' Show opens the shared window without blocking, and Update forces it to paint at once so the
    ''' message appears before the caller's long-running work continues on the same thread.
    ''' </summary>
    Public Shared Sub BeginShowMsg(ByVal msg As String)

        frmDbg.ShowMessage(msg)
        frmDbg.Show()
        frmDbg.Update()

    End Sub

    ''' <summary>
    ''' Raises the enable-Excel event with True before hiding the window. The handler reports back
    ''' through bEnabledExcel, and when that comes back True, a second event with False follows. Any
    ''' exception from the handlers or from Hide is swallowed, so ending the message never throws to
    ''' the caller.
    ''' </summary>
    Public Shared Sub EndShowMsg()

        Try
            Dim bEnabledExcel As Boolean
            ObtaTorEvent.RaiseEventEnableExcel(True, bEnabledExcel)
            frmDbg.Hide()
            If bEnabledExcel Then
                ObtaTorEvent.RaiseEventEnableExcel(False, bEnabledExcel)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The new template's id, name and file come back through the ByRef arguments. classId defaults
    ''' to 0.
    ''' </summary>
    Public Shared Sub TmpNew(ByVal sheetNames As String, ByRef rtId As String, ByRef rtName As String _
                             , ByRef tmpfile As String, ByVal fileFormat As CESEnum_fileFormat _
                             , Optional ByVal classId As Integer = 0)

        Dim frm As New frmDgn_TmpNew
        frm.ShowAndReturn(rtId, rtName, tmpfile, fileFormat, classId)
        frm = Nothing

    End Sub

    ''' <summary>
    ''' Every result of the save dialog, such as the choice, local file, web flag and format,
    ''' reaches the caller only through the ByRef arguments.
    ''' </summary>
    Public Shared Sub TmpSaveChoice(ByVal tmpName As String, ByVal mustSave As Boolean, ByVal xlVersion As Integer _
                                    , ByRef shXml As String, ByRef saveLocal As Boolean, ByRef localFileName As String _
                                    , ByRef makeWeb As Boolean, ByRef xlFileFormat As CESEnum_fileFormat _
                                    , ByRef tmpChoice As CESEnum_SaveChoice)
        Dim frm As New SaveTemplateDialog

        If frm.ShowMe(tmpName, mustSave, xlVersion, shXml, saveLocal, localFileName, makeWeb, xlFileFormat, tmpChoice) = DialogResult.OK Then

        End If

    End Sub

    ''' <summary>
    ''' TopMost keeps the save dialog above other windows. The outcome reaches the caller only
    ''' through the ByRef arguments, such as the next workflow steps, the users and the save choice.
    ''' </summary>
    Public Shared Sub CaseSaveChoice(ByVal rtId As String, ByVal rtName As String, ByVal wftId As Integer _
                                        , ByRef nextwfts As String, ByRef saveLocal As Boolean _
                                        , ByRef localFileName As String _
                                        , ByVal fileFormat As Integer, ByVal isReadonly As Boolean _
                                        , ByRef tmpChoice As CESEnum_SaveChoice, ByVal temporary As Boolean _
                                        , ByRef nextWftsUsers As String)

        Dim frm As New WorkflowSaveForm
        frm.TopMost = True
        Dim rtn As Boolean = CBool(frm.ShowWorkflowSaveDialog(rtId, rtName, wftId, nextwfts, saveLocal, localFileName, fileFormat, isReadonly, tmpChoice, temporary, nextWftsUsers))

    End Sub

    ''' <summary>
    ''' dateText is ByVal, so any date picked in the dialog is dropped. Only whether the user
    ''' pressed OK is returned, and the dialog opens at 0,0.
    ''' </summary>
    Friend Shared Function ShowDateFromText(ByVal dateText As String) As Boolean

        ShowDateFromText = ShowDateDialog(0, 0, dateText, CESEnum_TimeFmt.DateOrTime)

    End Function

    ''' <summary>
    ''' The value is converted to text with the requested time format, edited in the date dialog,
    ''' and on OK converted back to an Excel serial number written into value. On cancel, value is
    ''' left as it was.
    ''' </summary>
    Public Shared Function PopDate(ByVal left As Double, ByVal top As Double _
                                   , ByRef value As Object, Optional ByVal timeFmt As _
                                   CESEnum_TimeFmt = CESEnum_TimeFmt.DateOrTime) As Boolean

        Dim dtStr As String = ExcelFileHelper.FormatExcelTime(value, 0, timeFmt)
        PopDate = ShowDateDialog(left, top, dtStr, timeFmt)
        If PopDate Then
            value = ExcelFileHelper.ToExcelSerial(dtStr)
        End If

    End Function

    ''' <summary>
    ''' dateText carries the date text in both directions. left and top position the dialog.
    ''' </summary>
    Friend Shared Function ShowDateDialog(ByVal left As Double, ByVal top As Double, ByRef dateText As String _
                                          , Optional ByVal timeFmt As CESEnum_TimeFmt = CESEnum_TimeFmt.DateOrTime) As Boolean

        Dim frm As New frmRun_Date
        ShowDateDialog = (frm.ShowAndReturn(left, top, dateText, timeFmt) = DialogResult.OK)
        frm = Nothing

    End Function

    '选择签字
    Public Shared Function PopSign(ByVal useSignPad As Boolean, ByVal useHW As Boolean _
                                   , ByRef SignId As Integer, ByRef SignName As String _
                                   , ByRef SignPath As String) As Boolean

        Dim frm As New frmRun_PopSign
        PopSign = (frm.ShowAndReturn(useSignPad, useHW, SignId, SignName, SignPath) = DialogResult.OK)
        frm = Nothing

    End Function

    ''' <summary>
    ''' Returns the id of the table the cells were defined into (new, added to or mapped) when the
    ''' dialog ends with OK, and 0 in every other case.
    ''' </summary>
    Public Shared Function DefineFlds(ByVal rtId As String, ByVal rtName As String, ByVal cells As String, ByVal simple As Boolean) As Integer

        ' The dialog calls in both branches use these locals, and the thread lambda below captures
        ' them.
        Dim p As String = cells
        Dim rtName2 As String = rtName
        Dim rtId2 As String = rtId
        Dim simple2 As Boolean = simple

        ' The dialog runs directly when the calling thread is already STA. Otherwise it runs on a
        ' new thread set to STA, and Join blocks the caller until that dialog closes.
        If Threading.Thread.CurrentThread.GetApartmentState = Threading.ApartmentState.STA Then
            Dim frm As New FieldDefinitionDialog
            Dim defCount As Integer = 0
            If frm.ShowMapDialog(rtId2, rtName2, p, simple2, defCount) = DialogResult.OK Then
                ' defCount is the table id described in the summary above, not a count of fields.
                Return defCount
            End If
        Else
            Dim fResult As Integer = 0

            ' The lambda writes its result into fResult, which is read only after Join returns.
            Dim objThread As New Threading.Thread(New Threading.ThreadStart(
                 Sub()
                     Dim frm As New FieldDefinitionDialog
                     Dim defCount As Integer = 0
                     If frm.ShowMapDialog(rtId2, rtName2, p, simple2, defCount) = DialogResult.OK Then
                         fResult = defCount
                     End If
                 End Sub))

            ' The apartment state has to be set before Start, because it cannot be changed once
            ' the thread is running.
            objThread.TrySetApartmentState(Threading.ApartmentState.STA)
            objThread.Start()
            objThread.Join()

            Return fResult
        End If

        ' Reached only on the STA path when the dialog does not end with OK.
        Return 0
    End Function


    ''' <summary>
    ''' ruleQryIds, ruleQrys and ruleUpds are all handed to the rule selection form by reference.
    ''' The result is True only on OK.
    ''' </summary>
    Public Shared Function SelectRules(ByRef ruleQrys As cRuleQrys, ByVal rtId As String, ByRef ruleQryIds As String, ByRef ruleUpds As cRules) As Boolean

        Dim frm As New RuleSelectForm
        Dim rtn As DialogResult = frm.ShowRuleSelect(ruleQryIds, rtId, ruleQrys, ruleUpds)

        If rtn = DialogResult.OK Then
            SelectRules = True
        End If
        frm = Nothing

    End Function
    ''' <summary>
    ''' The form's Prompt receives an empty third argument, and the entered values come back through
    ''' inputVals.
    ''' </summary>
    Public Shared Function ShowForm_RuleInput(input As String, ByRef inputVals As String) As Boolean


        Dim frm As New RuleInputForm()
        Dim rtn As DialogResult = frm.Prompt(input, inputVals, "")

        If rtn = Windows.Forms.DialogResult.OK Then
            ShowForm_RuleInput = True
        End If
        frm = Nothing

    End Function

    ''' <summary>
    ''' Works like PopListCore except that the caller sets the dropdown's position and size. The
    ''' name comes from list.Name, so list must not be Nothing.
    ''' </summary>
    Public Shared Function PopListDropdown(ByVal left As Integer, ByVal top As Integer, ByVal width As Integer, ByVal height As Integer _
                                           , ByVal rtId As String, ByVal kk As String, ByVal v As String, ByVal spec As String _
                                           , ByVal listFill As String, ByVal multiSelect As Boolean, ByVal grpSpec As String _
                                           , ByVal conn As String, ByVal list As ESStdList, ByRef selectedItems As String(,) _
                                           , Optional ByVal distinctFromSelf As Integer = 1, Optional ByVal limitNum As Integer = -1 _
                                           , Optional ByVal mergeFill As Boolean = False, Optional ByVal separatorChar As String = "") As Boolean

        Dim frm As New frmRun_ListDropdown
        Return (frm.ShowAndReturn(left, top, width, height, rtId, kk, list.Name, v, spec, listFill, multiSelect, grpSpec, conn, list, selectedItems, limitNum, mergeFill, separatorChar) = DialogResult.OK)

    End Function


End Class
End Namespace
