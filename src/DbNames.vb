' Collects, as compile-time string constants, the names of database tables, views, stored
' procedures and columns, plus single-letter right codes and key strings, that other code uses
' when it builds SQL or reads rows and options. Because each value is a Const, a change reaches
' every referencing place only on rebuild, and it renames nothing in the database itself. Several
' constants ending in Alt carry exactly the same text as an earlier constant, so either name
' yields an identical string.
Imports ObtaTor
Imports ESCORE3_x64

Module DbNames
#Region "es sql 表名称 定义"
    ''' <summary>
    ''' Table names all use the ES_ prefix, and SQL assembled from these constants must match the
    ''' database spelling exactly.
    ''' </summary>
    Public Const DmAuthTable As String = "ES_DMAUTH"
    Public Const DmDocTable As String = "ES_DMDOC"
    Public Const DmDocDependTable As String = "ES_DMDOC_DEPEND"
    Public Const DmDocHistoryTable As String = "ES_DMDOC_HISTORY"
    Public Const DmDocLinkTable As String = "ES_DMDOC_LINK"
    Public Const DmDocLocalTable As String = "ES_DMDOC_LOCAL"
    Public Const DmDocRcTable As String = "ES_DMDOC_RC"
    Public Const DmFolderTable As String = "ES_DMFOLDER"
    Public Const DmLogTable As String = "ES_DMLOG"
    Public Const DmLogDetailTable As String = "ES_DMLOG_DETAIL"
    Public Const DmManageTable As String = "ES_DMMANAGE"
    Public Const DmRepositoryTable As String = "ES_DMREPOSITORY"

    ''' <summary>
    ''' The baseline table names follow the folder, document, link and dependency names, with an
    ''' ES_DMBASELINE prefix.
    ''' </summary>
    Public Const DmBaselineTable As String = "ES_DMBASELINE"
    Public Const DmBaselineFolderTable As String = "ES_DMBASELINE_FOLDER"
    Public Const DmBaselineDocsTable As String = "ES_DMBASELINE_DOCS"
    Public Const DmBaselineDocLinkTable As String = "ES_DMBASELINE_DOC_LINK"
    Public Const DmBaselineDocDependTable As String = "ES_DMBASELINE_DOC_DEPEND"

    Public Const DmColSettingTable As String = "ES_DMCOL_SETTING"
    ''' <summary>
    ''' SesLogTable is the only name here in mixed case; where the database compares names by case,
    ''' this exact casing matters.
    ''' </summary>
    Public Const SesLogTable As String = "ES_SesLog"
#End Region
    'select 视图定义
    Public Const VDmAuthView As String = "ES_V_DMAUTH"
    ''' <summary>
    ''' Views use the ES_V_ prefix; the _ALL and _WITHAUTH variants are separate objects, so
    ''' switching constants changes which view a query reads.
    ''' </summary>
    Public Const VDmAuthAllView As String = "ES_V_DMAUTH_ALL"
    Public Const VDmDocView As String = "ES_V_DMDOC"
    Public Const VDmDocAllView As String = "ES_V_DMDOC_ALL"
    Public Const VDmFolderView As String = "ES_V_DMFOLDER"
    Public Const VDmFolderWithAuthView As String = "ES_V_DMFOLDER_WITHAUTH"

    ''' <summary>
    ''' The trailing _1 is part of the view name and must be kept.
    ''' </summary>
    Public Const VDmAuthUserView As String = "ES_V_DMAUTH_USER_1"
    Public Const VDmManageView As String = "ES_V_DMMANAGE"
    Public Const VDmRepositoryView As String = "ES_V_DMREPOSITORY"

    Public Const VDmManageFolderRwView As String = "ES_V_DMMANAGE_FOLDER_RW"

    Public Const VDmDocRcView As String = "ES_V_DMDOC_RC"

#Region "es 函数 存储过程"
    ''' <summary>
    ''' Stored procedure names passed as text to the database; AdjustDmFolderPathProc further down
    ''' belongs with these, though it sits outside this region.
    ''' </summary>
    Public Const GetDmFolderWithUserAuthProc As String = "ES_p_GetDmFolderWithUserAuth"
    Public Const GetDocDependOnProc As String = "ES_p_GetDocDependOn"
#End Region

#Region "es sql要 查询或者操作 自动查询或者是虚拟表的列定义"
    Public Const AuthIdColumn As String = "AUTH_ID"
    Public Const UserOrRoleColumn As String = "USER_OR_ROLE"
    Public Const UserIdColumn As String = "USER_ID"
    Public Const RoleIdColumn As String = "ROLE_ID"
    Public Const DeptScopeColumn As String = "DEPT_SCOPE"
    Public Const DeptIdsColumn As String = "DEPT_IDS"
    ''' <summary>
    ''' These are single-letter values, not column names, so they are compared with or stored as
    ''' data; RightManage further down completes the set R, C, U, D, M.
    ''' </summary>
    Public Const RightRead As String = "R"
    Public Const RightCreate As String = "C"
    Public Const RightUpdate As String = "U"
    Public Const RightDelete As String = "D"
    Public Const UserNameColumn As String = "USER_NAME"
    Public Const RoleNameColumn As String = "ROLE_NAME"
    Public Const RightManage As String = "M"


    ''' <summary>
    ''' One constant serves a column of that name in whichever table or view a query reads.
    ''' </summary>
    Public Const DocIdColumn As String = "DOC_ID"
    Public Const RevisionColumn As String = "REVISION"
    Public Const DocNameColumn As String = "DOC_NAME"
    Public Const FileNameUserColumn As String = "FILENAME_USER"
    Public Const PhyUrlColumn As String = "PHYURL"
    Public Const VersionColumn As String = "VERSION"
    Public Const CaxDocTypeColumn As String = "CAXDOCTYPE"
    Public Const OperatorIdColumn As String = "OPERATOR_ID"
    Public Const OperatorNameColumn As String = "OPERATOR_NAME"
    Public Const OperateTimeColumn As String = "OPERATE_TIME"
    ''' <summary>
    ''' Size is held in three separate columns, SIZE_G, SIZE_M and SIZE_B, each read or written
    ''' under its own constant.
    ''' </summary>
    Public Const SizeGColumn As String = "SIZE_G"
    Public Const SizeMColumn As String = "SIZE_M"
    Public Const SizeBColumn As String = "SIZE_B"
    Public Const CrcColumn As String = "CRC"
    Public Const StateColumn As String = "STATE"
    Public Const ExtColumn As String = "EXT"

    Public Const CheckoutByIdColumn As String = "CHECKOUT_BY_ID"
    Public Const CheckoutByNameColumn As String = "CHECKOUT_BY_NAME"
    Public Const CheckoutTimeColumn As String = "CHECKOUT_TIME"
    Public Const RepositoryNameColumn As String = "REPOSITORY_NAME"
    Public Const FileIdColumn As String = "FILE_ID"
    Public Const LinkToDocIdColumn As String = "LINKTO_DOC_ID"
    Public Const DependOnDocIdColumn As String = "DEPENDON_DOC_ID"
    Public Const CheckoutKkColumn As String = "CHECKOUT_KK"
    Public Const CheckoutComputerNameColumn As String = "CHECKOUT_COMPUTER_NAME"
    Public Const CheckoutComputerIpColumn As String = "CHECKOUT_COMPUTER_IP"

    ''' <summary>
    ''' Same text as DependOnDocIdColumn; both produce "DEPENDON_DOC_ID", so changing one without
    ''' the other would make them differ.
    ''' </summary>
    Public Const DependOnDocIdColumnAlt As String = "DEPENDON_DOC_ID"
    Public Const CommitByIdColumn As String = "COMMITBY_ID"
    Public Const CommitByNameColumn As String = "COMMITBY_NAME"
    Public Const CommitTimeColumn As String = "COMMIT_TIME"
    Public Const RepositoryPhyPathColumn As String = "REPOSITORY_PHYPATH"

    ''' <summary>
    ''' Same text as LinkToDocIdColumn; DependOnColumn below is a different name, "DEPENDON" without
    ''' the _DOC_ID suffix.
    ''' </summary>
    Public Const LinkToDocIdColumnAlt As String = "LINKTO_DOC_ID"
    Public Const DependOnColumn As String = "DEPENDON"
    Public Const FileNameColumn As String = "FILENAME"
    Public Const LocalPathColumn As String = "LOCAL_PATH"
    Public Const DownloadTimeColumn As String = "DOWNLOAD_TIME"
    ''' <summary>
    ''' Same text as CheckoutKkColumn.
    ''' </summary>
    Public Const CheckoutKkColumnAlt As String = "CHECKOUT_KK"

    Public Const RcIdColumn As String = "RC_ID"
    Public Const CaxFormColumn As String = "CAXFORM"
    Public Const RtIdColumn As String = "RT_ID"

    Public Const FolderIdColumn As String = "FOLDER_ID"
    Public Const FolderNameColumn As String = "FOLDER_NAME"
    Public Const ParentFolderIdColumn As String = "PARENT_FOLDER_ID"
    Public Const PathIdColumn As String = "PATH_ID"
    Public Const PathNameColumn As String = "PATH_NAME"
    Public Const FolderLevelColumn As String = "FOLDER_LEVEL"
    Public Const InheritSuperColumn As String = "INHERIT_SUPER"
    Public Const ParentFolderNameColumn As String = "PARENT_FOLDER_NAME"

    Public Const ParentPathIdColumn As String = "PARENT_PATH_ID"
    Public Const ParentPathNameColumn As String = "PARENT_PATH_NAME"

    Public Const LogIdColumn As String = "LOG_ID"
    Public Const SesIdColumn As String = "SES_ID"
    Public Const LogDescColumn As String = "LOG_DESC"
    Public Const UserLoginColumn As String = "USER_LOGIN"
    Public Const OpTimeColumn As String = "OP_TIME"
    Public Const ComputerColumn As String = "COMPUTER"
    Public Const IpColumn As String = "IP"
    Public Const AppNoColumn As String = "APP_NO"
    Public Const FuncNameColumn As String = "FUNC_NAME"
    Public Const LogNoColumn As String = "LOG_NO"

    Public Const ObjectIdColumn As String = "OBJECT_ID"
    Public Const ObjectTypeColumn As String = "OBJECT_TYPE"
    Public Const OpTypeColumn As String = "OP_TYPE"
    Public Const OpSpecColumn As String = "OP_SPEC"
    Public Const ContentColumn As String = "CONTENT"

    Public Const DocRevisionColumn As String = "DOC_REVISION"
    Public Const BaselineIdColumn As String = "BASELINE_ID"
    Public Const BaselineNameColumn As String = "BASELINE_NAME"
    Public Const DescriptionColumn As String = "DESCRIPTION"
    Public Const LinkToRevisionColumn As String = "LINKTO_REVISION"
    Public Const DependOnRevisionColumn As String = "DEPENDON_REVISION"
    ''' <summary>
    ''' REPOSITORY_ID is distinct from REPOSITORY_NAME and REPOSITORY_PHYPATH declared above.
    ''' </summary>
    Public Const RepositoryIdColumn As String = "REPOSITORY_ID"
    Public Const NameColumn As String = "NAME"
    Public Const ServerColumn As String = "SERVER"
    Public Const PortColumn As String = "PORT"
    ''' <summary>
    ''' These two are values rather than column names, and their casing differs ("WinUser" versus
    ''' "WinUserPWd"), so a case-sensitive comparison must match it exactly.
    ''' </summary>
    Public Const WinUserValue As String = "WinUser"
    Public Const WinUserPwdValue As String = "WinUserPWd"
    Public Const PhyPathColumn As String = "PHYPATH"

    Public Const RepositoryDescColumn As String = "REPOSITORY_DESC"
    Public Const CreatorIdColumn As String = "CREATOR_ID"
    Public Const CreatorNameColumn As String = "CREATOR_NAME"
    Public Const CreateTimeColumn As String = "CREATE_TIME"

    ''' <summary>
    ''' Names ending in Key hold mixed-case key strings rather than upper-case column names; IpKey
    ''' holds "IP", the same text as IpColumn.
    ''' </summary>
    Public Const HistoryPartKey As String = "HistoryPart"
    Public Const HistoryRecordsKey As String = "HistoryRecords"
    Public Const ClearTempFileKey As String = "ClearTempFile"
    Public Const SetFileReadOnlyKey As String = "SetFileReadOnly"
    Public Const UserIdKey As String = "UserId"
    Public Const UserNameKey As String = "UserName"
    Public Const UserLoginKey As String = "UserLogin"
    Public Const ComputerKey As String = "Computer"
    Public Const IpKey As String = "IP"

    ''' <summary>
    ''' Unlike the other keys, sesId starts lower-case, and it differs from SesIdColumn ("SES_ID").
    ''' </summary>
    Public Const SesIdKey As String = "sesId"

    Public Const AdjustDmFolderPathProc As String = "ES_p_AdjustDmFolderPath"

    Public Const ColKeyColumn As String = "COL_KEY"
    ''' <summary>
    ''' Same text as UserIdColumn.
    ''' </summary>
    Public Const UserIdColumnAlt As String = "USER_ID"
    Public Const OrderNoColumn As String = "ORDER_NO"
    Public Const ShowColColumn As String = "SHOW_COL"
    ''' <summary>
    ''' SortingKey holds "Sorting", a key, even though it sits among the column-setting columns.
    ''' </summary>
    Public Const SortingKey As String = "Sorting"
#End Region
End Module
