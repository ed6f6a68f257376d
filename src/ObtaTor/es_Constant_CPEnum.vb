Namespace ObtaTor

#Region "CESEnum_ClibpaordPane"
    ''' <summary>
    ''' BkNone is -1, so a default-initialized variable is BkGeneral, not BkNone.
    ''' </summary>
    Public Enum CESEnum_BookType
        BkNone = -1
        BkGeneral = 0
        BkTmp = 1
        BkCase = 2
    End Enum

#End Region

#Region "CESEnum_KeyName"
    '  ES.Core.CESEnum_KeyName
    Public Enum CESEnum_KeyName

        ''' <summary>按ID搜索得  1  </summary>
        esById = 1

        ''' <summary>按name搜索得  2  </summary>
        esbyname = 2

        ''' <summary>按No搜索得  3  </summary>
        esByNo = 3
        ''' <summary>
        ''' This shares 3 with esByNo and esByPattern. Select Case cannot tell them apart, and
        ''' ToString on the value returns only one of the three names.
        ''' </summary>
        esbylogin = 3

        ''' <summary>按Alias搜索得  4  </summary>
        esByAlias = 4
        ''' <summary>
        ''' This shares 4 with esByAlias, with the same effect: code that receives 4 cannot know
        ''' which name was meant.
        ''' </summary>
        esByRt = 4

        ''' <summary>按name搜索得  3  </summary>
        esByPattern = 3
        ''' <summary> 5 按ObjId搜索得 从CG.Utility.GetAutoId取Eslog的Item表格数据</summary>
        esByObjId = 5
    End Enum
#End Region

#Region "CESEnum_DataTvType"
    ''' <summary>
    ''' Members run from 0 to 28 with no shared values, so unlike CESEnum_KeyName each number maps
    ''' back to exactly one name.
    ''' </summary>
    Public Enum CESEnum_DataTvType
        ''' <summary>Todo    的活动空间  0 </summary>
        TodoRoot = 0
        ''' <summary>Todo    的活动空间  1 </summary>
        Todo = 1
        ''' <summary>Done    的活动空间 2 </summary>
        DoneRoot = 2
        ''' <summary>Done    的活动空间 3 </summary>
        Done = 3
        ''' <summary>Hanging 的活动空间 4 </summary>
        Hanging = 4
        ''' <summary>Folder  的活动空间 5 </summary>
        Folder = 5
        ''' <summary>tmp支持拖放 可以单击Log搜索 6</summary>
        TmpRW = 6
        ''' <summary>TmpFolder write only 7 </summary>
        TmpWO = 7
        ''' <summary>8 默认一个数据,但是不支持左键点击Log搜索，只支持右键拉表或拉模板</summary>
        TmpRO = 8
        ''' <summary>队列活动空间 9 </summary>
        Qry = 9
        ''' <summary>视图活动空间 10 </summary>
        View = 10
        ''' <summary>用于管理flddata </summary>
        DataFolder = 11
        ''' <summary> 只用作tohappen 的 分类 相当于工作流模板管理 </summary>
        TimeFolder = 12
        ''' <summary>Todo    的活动空间 13 </summary>
        Common = 13
        ''' <summary>队列条件的分类区</summary>
        FilterFolder = 14
        ''' <summary>Todo    的活动空间 15 </summary>
        TmpRWC = 15
        TodoReadOnly = 16
        ''' <summary> TreeRecentUse Todo 的活动空间</summary>
        RecentUse = 17
        ''' <summary> TreeRecentUse Todo 的活动空间</summary>
        Navagition = 18
        ''' <summary> TreeRecentUse Todo 的活动空间</summary>
        NoticeRoot = 19
        ''' <summary> Todo 的活动空间</summary>
        Notice = 20
        ''' <summary> Todo 的活动空间</summary>
        TmpNotice = 21
        ''' <summary> Todo 的活动空间</summary>
        Tmp = 22

        ValidNotice = 23 ' 有效公告
        ExpiredNotice = 24 ' 过期公告
        TmpValidNotice = 25   ' 模板有效公告 
        TmpExpiredNotice = 26  ' 模板过期公告
        TmpWord = 27
        DashBoard = 28
    End Enum

#End Region

#Region "CESEnum_DesignTvType"
    ''' <summary>
    ''' Members run from 0 to 32 with no shared values. Members commented as dropped, such as Banner
    ''' and MbFunc, still hold their numbers, so later members keep theirs.
    ''' </summary>
    Public Enum CESEnum_DesignTvType
        ''' <summary> 获取最近使用的Module 的活动空间</summary>
        ''' <remarks>使用的Module数组为G.SettingsXml.GetArrayByName("TreeRecentUse");</remarks>
        RecentUse = 0
        ''' <summary> 获取Global Tmp和Tmp下的 类模板和具体模板的信息</summary>
        ''' <remarks>如果要增加一个新的预定类模板，需要把ID比如“Tmp”放到数组G.SettingsXml.GetArrayByName("TreeTmpSpecial")下就能自动生成。具体见代码</remarks>
        Tmp = 1
        ''' <summary> 获取Global Tmp和Tmp下的 类模板的信息</summary>
        ''' <remarks>如果要增加一个新的预定类模板，需要把ID比如“Tmp”放到数组G.SettingsXml.GetArrayByName("TreeTmpSpecial")下就能自动生成。具体见代码</remarks>
        TmpClass = 2

        ''' <summary> 创建模板文件夹的活动空间 </summary>
        Std = 3
		''' <summary> 获取Eslog预定义的系统变量 </summary>
        StdSysVar = 4
        ''' <summary> 获取Eslog预定义的自动编号 </summary>
        StdAutoId = 5
        ''' <summary> 获取Eslog预定义的下拉数组 </summary>
        StdDropDown = 6
        ''' <summary> 获取Eslog预定义的表格模板 </summary>
        StdList = 7
        ''' <summary> 获取Eslog预定义的树状模板 </summary>
        StdTree = 8
        ''' <summary> 获取Eslog预定义的信息采集表</summary>
        StdInfoCollection = 9
        ''' <summary> 2d barcode</summary>
        Std2dBarcode = 10
        ''' <summary> 获取Eslog预定义的Org </summary>
        StdSignature = 11

        StdOCR = 12 ' 预定义的Fld的StdOCR 
        ''' <summary> 包含资源管理 安全权限等</summary>
        StdFormControl = 13

        ''' <summary>定义DB的活动空间</summary>
        DB = 14
        ''' <summary> 创建用户自定义表格的活动空间 </summary>
        DBUdt = 15
        ''' <summary>定义本地表格 </summary>
        DBTable = 16
        ''' <summary>定义系统本地表格 </summary>
        DBSysTable = 17
        ''' <summary> 定义Init表格的活动空间 </summary>
        DBOuterTable = 18
        ''' <summary>查看本地数据库的视图</summary>
        DBView = 19
        ''' <summary>查看本地数据库的视图分类</summary>
        DSRoot = 20
        ''' <summary>查看本地数据库的视图</summary>
        DS = 21
        ''' <summary>设计导航的活动空间</summary>
        ''' <remarks>树状结构存放在Eslog表单的Pane表格数据上 </remarks>
        Navigation = 22
        ''' <summary> 对应Eslog的Pane表格</summary>
        Banner = 23	' 废掉
        ''' <summary> Cax Writer 包含 新建Cad Writer表单(*.xls.Writer),和对应的库</summary>
        CaxWriter = 24

        ''' <summary>设计范围</summary>
        WlFunc = 25
        ''' <summary>设计范围</summary>
        MbFunc = 26		' 本地单机版使用  ，废掉

        ''' <summary>sw模板，处于Std下</summary>
        CaxWriterCad = 27
        ''' <summary>proe模板，处于Std下</summary>
        CaxWriterProe = 28
        CaxWriterSolidWorks = 29
        ''' <summary>WebApi 模块</summary>
        WebApiRoot = 30
        WebApi = 31
        ''' <summary>WebApi 模块</summary>
        WebApiOpenApi = 32
    End Enum

#End Region

End Namespace
