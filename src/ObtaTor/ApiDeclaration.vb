' Declares the shared numeric codes and small contracts used across ObtaTor, with no executable
' logic. Several enums repeat the numbering of Excel and Office constants, so their members can
' stand in for those constants. The others are application codes for menus, paths, filters, table
' layouts and system fields. Two single-method interfaces report failure through a return value
' plus a ByRef message, and a third describes an error record. Because callers exchange and
' compare these raw integers, renumbering or reordering a member changes what every stored or
' passed value means.
Namespace ObtaTor
''' <summary>
''' Values from xlContinuous to xlSlantDashDot match Excel's line-style numbers, so a member can be
''' handed to a border's line style unchanged; none = 0 is not one of Excel's values.
''' </summary>
Public Enum XlLineStyle
    xlContinuous = 1
    xlDash = -4115
    xlDashDot = 4
    xlDashDotDot = 5
    xlDot = -4118
    xlDouble = -4119
    xlLineStyleNone = -4142
    xlSlantDashDot = 13
    none = 0
End Enum

''' <summary>
''' Returns False on failure, with the reason written into errMsg, because errMsg is passed ByRef.
''' </summary>
Public Interface ICAXCallerForExcel
    Function RefreshTable(ByVal tables As String, ByVal localDb As String, ByRef errMsg As String) As Boolean
End Interface

''' <summary>
''' GetDD returns a string for the given docType, and errMsg is ByRef so a failure message reaches
''' the caller.
''' </summary>
Public Interface ICAXEntry
    Function GetDD(ByVal docType As Integer, ByRef errMsg As String) As String
End Interface

#Region "Excel版本常数(Version Constants)"
''' <summary>
''' Numbered 0 to 10 in the same order as Excel's validation IME modes, so a value converts directly
''' to that setting.
''' </summary>
Public Enum CESIMEMode
    ''' <summary>
    ''' 没有控制
    ''' </summary>
    ''' <remarks></remarks>
    CESIMEModeNoControl = 0

    ''' <summary>
    ''' 打开
    ''' </summary>
    ''' <remarks></remarks>
    CESIMEModeOn = 1

    ''' <summary>
    ''' 关闭
    ''' </summary>
    ''' <remarks></remarks>
    CESIMEModeOff = 2

    ''' <summary>
    ''' 禁用
    ''' </summary>
    ''' <remarks></remarks>
    CESIMEModeDisable = 3

    ''' <summary>
    ''' 日语平假名
    ''' </summary>
    ''' <remarks></remarks>
    CESIMEModeHiragana = 4

    ''' <summary>
    ''' 日语片假名
    ''' </summary>
    ''' <remarks></remarks>
    CESIMEModeKatakana = 5

    ''' <summary>
    ''' 半宽的日语片假名
    ''' </summary>
    ''' <remarks></remarks>
    CESIMEModeKatakanaHalf = 6

    ''' <summary>
    ''' 全宽的字母数字字符
    ''' </summary>
    ''' <remarks></remarks>
    CESIMEModeAlphaFull = 7

    ''' <summary>
    ''' 半宽的字母数字字符
    ''' </summary>
    ''' <remarks></remarks>
    CESIMEModeAlpha = 8

    ''' <summary>
    ''' 全宽的韩文文字
    ''' </summary>
    ''' <remarks></remarks>
    CESIMEModeHangulFull = 9

    ''' <summary>
    ''' 半宽的韩文文字
    ''' </summary>
    ''' <remarks></remarks>
    CESIMEModeHangul = 10
End Enum

''' <summary>
''' Uses Excel's window-type numbers, including the negative CESInfo = -4129, so the members are not
''' in numeric order.
''' </summary>
Public Enum CESWindowType
    CESWorkbook = 1
    CESClipboard = 3
    CESChartInPlace = 4
    CESInfo = -4129
    CESChartAsWindow = 5
End Enum

Public Enum CESEnum_TimeFmt
    DateOrTime = 0

    PureDate = 1

    PureTime = 2

    DateTime = 3
End Enum

''' <summary>
''' No is -1, so an uninitialised variable of this type holds 0 and means ByLockChange, not No.
''' </summary>
Public Enum CESEnum_SetPromptStyleType
    No = -1
    ByLockChange = 0
    Always = 1
End Enum

''' <summary>
''' Hidden and read-only use negative codes and 1, 2, 7 and 8 are unused, so a range test such as
''' "value &gt; 0" picks out only the editable control kinds.
''' </summary>
Public Enum CESxlEnum_ctlType
    eXlHidden = -3

    eXlReadOnly = -1
    eXlGeneral = 0
    eXlDropDown = 3
    eXlTree = 4
    eXlListSel = 5
    eXlDynamic = 6
    eXlInfoCollection = 9
    eXlPic = 10
    eXlLink = 11
    eXlDate = 12
    eXlSignature = 13
    eXlOCR = 14
End Enum

''' <summary>
''' CESTrue is -1, which is what CInt(True) gives in Visual Basic, while CESCTrue is 1; a check
''' against only one of them misses the other.
''' </summary>
Public Enum CESTriState
    CESTrue = -1
    CESFalse = 0
    CESTriStateToggle = -3
    CESTriStateMixed = -2
    CESCTrue = 1
End Enum


Public Enum CESLineStyle
    CESLineStyleNone = -4142
    CESDouble = -4119
    CESDot = -4118
    CESDash = -4115
    CESContinuous = 1
    CESDashDot = 4
    CESDashDotDot = 5
    CESSlantDashDot = 13
End Enum

''' <summary>
''' 与user控件保持一致，排查在控件显示区域之外
''' </summary>
Public Enum DMTvType
    None = 0
    Docs = 1
    Doc = 2
    DocWithNoManage = 3

    FolderR = 4
    FolderC = 8
    FolderU = 16
    FolderD = 32

    FindDocs = 64
End Enum

''' <summary>
''' 按行、按列展开
''' </summary>
Public Enum CESEnum_TabStyle
    ''' <summary>
    ''' Many names share one value, for example List, DtlTable and byRow are all 2, so they compare
    ''' equal, and ToString on such a value may print any of the aliases.
    ''' </summary>
    Not_Na = 0
    simple = 1
    ST_Table = 1
    CESE_Table_Cur = 1
    one = 1
    General = 1
    Normal = 1
    SingleRow = 1
    TAB_PUB = 1
    PanelMain = 1
    SrtsMaster = 1
    ExcelRange = 1
    esCloseTable = 1
    byRow = 2
    Style_OneNRelation = 2
    List = 2
    DtlTable = 2
    ExpandZone = 2
    cplTabStyleList = 2
    esColHead = 2
    byCol = 3
    CrossTab = 3
    OneColumn = 3
    esRowHead = 3
    cross = 4
    TransverseExpandZone = 4
    esMultiDataHead = 4
    overShortTable_Columns = 4
    YW_Direct = 5
End Enum

''' <summary>
''' 选择图片还是超链接
''' </summary>
Public Enum CESEnum_PicOrLink
    ''' <summary>
    ''' Starts at 1, so the default value 0 matches no member.
    ''' </summary>
    EPic = 1
    ELink = 2
    EMultiLink = 3
    EUrl = 4
End Enum

''' <summary>
''' Holds an instance id and an Excel window handle as 32-bit Integer, together with flags for the
''' host variant.
''' </summary>
Public Structure MireVikProp
    Public AppinstanceHost As Integer
    Public ExcelAppHwnd As Integer
    Public IsWps As Boolean
    Public IsOffice365 As Boolean
End Structure
#End Region

#Region "FORMAT.XLS"
''' <summary>
''' Only member 14 is the light-up diagonal pattern number that Excel uses; a zero-initialised value
''' is not a member.
''' </summary>
Public Enum CESPattern
    CESPatternLightUp = 14
End Enum

''' <summary>
''' Operator codes 1 to 8 follow Excel's conditional-format operator numbering.
''' </summary>
Public Enum CESFormatConditionOperator
    CESBetween = 1
    CESNotBetween = 2
    CESEqual = 3
    CESNotEqual = 4
    CESGreater = 5
    CESLess = 6
    CESGreaterEqual = 7
    CESLessEqual = 8
End Enum

''' <summary>
''' Follows Excel's conditional-format type numbers, which leave 7, 14 and 15 unused.
''' </summary>
Public Enum CESFormatConditionType
    CESCellValue = 1
    CESExpression = 2
    CESColorScale = 3
    CESDatabar = 4
    CESTop10 = 5
    CESIconSets = 6
    CESUniqueValues = 8
    CESTextString = 9
    CESBlanksCondition = 10
    CESTimePeriod = 11
    CESAboveAverageCondition = 12
    CESNoBlanksCondition = 13
    CESErrorsCondition = 16
    CESNoErrorsCondition = 17
End Enum


#End Region

''' <summary>
''' Has no explicit values, so the members are 0, 1 and 2 in declaration order, matching Office's
''' hyperlink-type numbering.
''' </summary>
Public Enum CESHyperlinkType
    CESHyperlinkRange
    CESHyperlinkShape
    CESHyperlinkInlineShape
End Enum

#Region "Office 2000新增"

''' <summary>
''' Declaring ToString here requires implementers to supply it as an interface member alongside the
''' properties.
''' </summary>
Public Interface ICesError

    ReadOnly Property ErrNumber As Integer

    ReadOnly Property ErrDescription As String

    ReadOnly Property Source As String

    ReadOnly Property ErrType As Integer

    ReadOnly Property ErrLocation As String

    ReadOnly Property ErrMethodName As String

    Function ToString() As String
    Function IsOk() As Boolean
    Function HasError() As Boolean

End Interface

''' <summary>
''' CESShapeTypeMixed is -2 like CESTriStateMixed, and the other members run from 1 to 24 without
''' gaps.
''' </summary>
Public Enum CESShapeType
    CESShapeTypeMixed = -2
    CESAutoShape = 1
    CESCallout = 2
    CESChart = 3
    CESComment = 4
    CESFreeform = 5
    CESGroup = 6
    CESEmbeddedOLEObject = 7
    CESFormControl = 8
    CESLine = 9
    CESLinkedOLEObject = 10
    CESLinkedPicture = 11
    CESOLEControlObject = 12
    CESPicture = 13
    CESPlaceholder = 14
    CESTextEffect = 15
    CESMedia = 16
    CESTextBox = 17
    CESScriptAnchor = 18
    CESTable = 19
    CESCanvas = 20
    CESDiagram = 21
    CESInk = 22
    CESInkComment = 23
    CESIndependentControl = 24
End Enum

#End Region

#Region "枚举"
''' <summary>
''' SaveTmp2Local is pinned to 1, so the later members take 2 to 10 and none is 0.
''' </summary>
Public Enum CESEnum_pathType
    SaveTmp2Local = 1
    SaveRep2Local
    ExportForm
    ExportData
    ImportData

    ExportTmpPath

    ImportTmpPath
    ExportTmpWordPath

    CreateWordPath

    BatchImportExcelPath
End Enum
#End Region

''' <summary>
''' Implicit values run from kR1 = 0 to kLocked = 4 in declaration order, so inserting a member
''' renumbers the ones after it.
''' </summary>
Public Enum CESEnum_RANGE_PROP
    kR1
    kC1
    kR2
    kC2

    kLocked
End Enum

Public Enum CESEnum_SYNORNOT
    kIsSyn
    kIsAsyn
End Enum

''' <summary>
''' Implicit values run from 0 (SysRcId) to 6 (SysRtId).
''' </summary>
Public Enum CESEnum_SysFld
    SysRcId
    SysWiId
    SysRn
    SysCn

    SysRc1

    SysChanged

    SysRtId
End Enum

''' <summary>
''' CesUserDefined is 0, so a new or reset variable defaults to the user-defined range rather than a
''' preset period.
''' </summary>
Public Enum CesEnum_FilterDateType
    ''' <summary>
    ''' 用户自定义
    ''' </summary>
    ''' <remarks></remarks>
    CesUserDefined

    ''' <summary>
    ''' 今天
    ''' </summary>
    ''' <remarks></remarks>
    CesToday

    ''' <summary>
    ''' 昨天
    ''' </summary>
    ''' <remarks></remarks>
    CesYesterday

    ''' <summary>
    ''' 本周
    ''' </summary>
    ''' <remarks></remarks>
    CesWeek


    ''' <summary>
    ''' 本月
    ''' </summary>
    ''' <remarks></remarks>
    CesMonth

    ''' <summary>
    ''' 本季度
    ''' </summary>
    ''' <remarks></remarks>
    CesQuarter

    ''' <summary>
    ''' 本年
    ''' </summary>
    ''' <remarks></remarks>
    CesYear

    ''' <summary>
    ''' 明天
    ''' </summary>
    ''' <remarks></remarks>
    CesTomorrow
End Enum

''' <summary>
''' Implicit values run from CesTmp = 0 to CesFilter = 5, with CesView at 3.
''' </summary>
Public Enum CesEnum_FilterType
    ''' <summary>
    ''' 实例化模板的过滤器
    ''' </summary>
    ''' <remarks></remarks>
    CesTmp

    ''' <summary>
    ''' 包括Unread+Typto
    ''' </summary>
    ''' <remarks></remarks>
    CesTodo

    ''' <summary>
    ''' 包括history+reserved
    ''' </summary>
    ''' <remarks></remarks>
    CesDone

    CesView

    ''' <summary>
    ''' 数据填写工单提示中，弹出过滤器的过滤类型
    ''' </summary>
    ''' <remarks></remarks>
    CesPopList

    ''' <summary>
    ''' 信息集过滤器
    ''' </summary>
    ''' <remarks></remarks>
    CesFilter
End Enum


Public Enum CESEnum_MenuType
    General = 0
    Popup

End Enum

''' <summary>
''' SettingAgent is pinned to 6, which leaves 5 unused, and the members after it count up to
''' SaveLocal = 61.
''' </summary>
Public Enum CESEnum_MenuPara
    SesId

    Login
    Logout

    Setting

    '其实就是忘记密码啦
    ChgPwd


    ''' <summary>
    ''' 代理设置
    ''' </summary>
    ''' <remarks></remarks>
    SettingAgent = 6

    ''' <summary>
    ''' 自动任务设置 /定时任务/计划任务
    ''' </summary>
    ''' <remarks></remarks>
    SettingAutoTask

    Help
    About


    ''' <summary>
    ''' 新建模板
    ''' </summary>
    ''' <remarks></remarks>
    TmpNew

    ''' <summary>
    ''' 弹出对话框选择
    ''' </summary>
    ''' <remarks></remarks>
    TmpOpenPop

    ''' <summary>
    ''' 新窗口打开
    ''' </summary>
    ''' <remarks></remarks>
    TmpOpen

    ''' <summary>
    ''' 模板保存
    ''' </summary>
    ''' <remarks></remarks>
    Std

    Qry
    SmsQry

    ''' <summary>
    ''' 模板发布 
    ''' </summary>
    ''' <remarks></remarks>
    TmpNotice
    Bulletin

    Esadmin

    TmpProp
    TmpAuth
    Fld
    FldSingle
    FldMulti

    Table
    Rule

    SmsFill
    Workflow

    WorkflowRemove
    PrtProp

    TmpSave
    TmpSaveAs
    TmpClose

    MyWork
    ''' <summary>
    ''' 新建工单
    ''' </summary>
    ''' <remarks></remarks>
    CaseNew

    FillSelect

    CaseSave

    CaseSaveAs

    CaseClose
    ApplyRule
    Log

    FillInsRow
    FillDelRow
    FillInsColumn
    FillDelColumn
    FillLink
    FillPicture
    FillDate
    FillPopup

    FillPrevPage
    FillNextPage

    FillTempSave
    FillUntreadWI

    FillPrint

    NFSUI
    FillMerge
    FillUnMerge

    FillLinkSaveAs

    FillRelatedDocs

    ShowPic

    GatherFingerprint
    SaveLocal


    ''' <summary>
    ''' Pinned to 63, leaving 62 free; adding two members after SaveLocal would give the second one
    ''' 63, duplicating CaseEdit, and the members that follow run up to ShowAi = 74.
    ''' </summary>
    CaseEdit = 63
    CaseRedo

    DeletePic

    FillSign

    CaseCopyNew

    Unprotect

    OperationGroup
    AttachAction
    AllActions
    FldProp

    AttachActionFld

    ShowAi
End Enum

''' <summary>
''' These are ordinals 0 to 3, not Excel's file-format numbers, so they must be translated before
''' saving a workbook.
''' </summary>
Public Enum CESEnum_fileFormat
    Xlsx
    Xls
    Xlsm
    Xlsb
End Enum

Public Enum CESEnum_TopMenu
    CommandBar
    Main
    Design
    Reports
End Enum


''' <summary>
''' No member is 0, so a choice that was never set matches none of the three outcomes.
''' </summary>
Public Enum CESEnum_SaveChoice
    eChoiceSave = 1
    eChoiceCancel = 2
    eChoiceClose = 3
End Enum

Public Enum CESEnum_ShowDoneWiType
    ''' <summary>
    ''' 显示所有
    ''' </summary>
    ''' <remarks></remarks>
    CesShowDoneWiAll

    ''' <summary>
    ''' 不显示历史工单
    ''' </summary>
    ''' <remarks></remarks>
    CesShowDoneWiNo

    ''' <summary>
    ''' 根据模板中 的数据筛选条件 只显示那些已办工单
    ''' </summary>
    ''' <remarks></remarks>
    CesShowDoneWiFilter
End Enum

End Namespace
