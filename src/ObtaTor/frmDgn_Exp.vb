' Modal dialog for composing and checking an expression. ShowAndReturn stores the caller's
' settings in fields. The Load handler then binds a cExpressionWrapper to the session connection,
' host form, source tables and document type, and DoReadOption merges option XML from the wrapper
' and the caller under one detached element. DoAddTypes turns that element's type elements into
' tvType nodes. Selecting a type fills tvOption, selecting an option shows its description, and
' double-clicks or operator buttons insert text into txtExp. Verify and OK both check the text
' through the wrapper, and only an OK result copies the expression, field flag, type, join
' condition and tables back to the caller. Params, WordParams and ObjType must be set before the
' form loads, because option loading reads them then.
Option Compare Text
Option Explicit On
Imports System.Xml
Imports ESRule
Namespace ObtaTor
Partial Public Class frmDgn_Exp

    ''' <summary>
    ''' Copies every argument into a field before the form is shown, since the Load handler and
    ''' DoReadOption read only the fields. typeRequried is stored as an Integer because that is what
    ''' Verify receives. After the dialog closes, the ByRef arguments exp, expIsFld, expType,
    ''' joinCond and sourceTables are overwritten only when the result is OK; on Cancel the caller
    ''' keeps its own values.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByRef exp As String, Optional ByRef expIsFld As Boolean = False, Optional ByRef expType As Enum_ExpDataType = Enum_ExpDataType.esDTUnknown, Optional ByVal useFor As Enum_esExpUseFor = Enum_esExpUseFor.esEXPUSE_4Format, Optional ByVal typeRequried As Enum_ExpDataType = Enum_ExpDataType.esTextType, Optional ByRef sourceTables As String = "", Optional ByVal hostRtId As String = "", Optional ByVal formTitle As String = "", Optional ByVal createOnly As Boolean = False, Optional ByVal caxDocType As Integer = 0, Optional ByVal caxXmlStr As String = "", Optional ByVal enumXml As String = "", Optional ByVal notice As String = "", Optional ByRef joinCond As String = "", Optional ByVal showDts As Boolean = False) As System.Windows.Forms.DialogResult

        With Me
            .mSourceTables = sourceTables
            .mHostRtId = hostRtId
            .mUseFor = useFor
            .mTypeRequired = CType(typeRequried, Integer)
            .mExp = exp
            .mCreateOnly = createOnly
            .mFormTitle = formTitle
            .mExpIsFld = expIsFld
            .mNotice = notice
            .mJoinCond = joinCond
            .mShowDts = showDts
            .mCaxDocType = caxDocType
            .mCaxXml = caxXmlStr
            .mEnumXml = enumXml
        End With

        ' Runs the parameterless overload; the code after it reads Me.DialogResult, which
        ' cmdOk_Click sets to OK and cmdCancel_Click sets to Cancel.
        Me.ShowAndReturn()

        ShowAndReturn = Me.DialogResult
        If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
            exp = mExp
            expIsFld = Me.mExpIsFld
            ' OK accepts an empty expression without verifying it, so in that case the type
            ' returned is whatever an earlier Verify left here, or 0 if none ran.
            expType = CType(Me.mExpType, Enum_ExpDataType)
            joinCond = mJoinCond
            sourceTables = mSourceTables
        End If
    End Function

    Private Enum SourceKind
        esRttsInThisRpt = 0     '表示属性
        esDataTable = 1         '数据源
        esInput = 2             '表单
        esOther = 3             '其它
    End Enum

    Private mSourceTables As String
    Private mJoinCond As String
    '表单ID
    Private mHostRtId As String
    '函数用于情况
    Private mUseFor As Enum_esExpUseFor
    ''' <summary>
    ''' Flags telling the wrapper which variable groups to offer; the Load handler sets them from
    ''' mUseFor and assigns them to mExpWrapper.expOptionExists.
    ''' </summary>
    Private mOptionExists As CESType_ExpOptionExists
    '设置窗体标题
    Private mFormTitle As String
    '设置默认表辑式
    Private mExp As String
    '要求表辑式返回的数据类型
    Private mTypeRequired As Integer
    '格式化参数
    Private mParams As String
    '文本格式参数
    Private mWordParams As String
    ''' <summary>
    ''' Passed to Verify on every check and copied back to the caller's expIsFld on OK.
    ''' </summary>
    Private mExpIsFld As Boolean
    '表达式返回的数据类型
    Private mExpType As Integer
    Private mNotice As String = ""
    Private mObjType As CESEnum_objType
    Private mShowDts As Boolean
    ''' <summary>
    ''' Supplies option XML and verifies expressions; it is connected and configured in the Load
    ''' handler and given a new table list when the data sources change.
    ''' </summary>
    Private mExpWrapper As New cExpressionWrapper
    Private mCaxXml As String
    Private mCaxDocType As Integer
    Private mEnumXml As String
    Private mCreateOnly As Boolean
    ''' <summary>
    ''' Reused as a parser: each LoadXml replaces the document's content, and the parsed root is
    ''' then moved under mOptionsRoot. mOptionsRoot is an element of this document that is never
    ''' inserted into it, so earlier results survive later loads.
    ''' </summary>
    Private mXmlDoc As New Xml.XmlDocument
    ''' <summary>
    ''' Root of every option tree the dialog shows; rebuilt by each DoReadOption call and searched
    ''' by the XPath queries in the selection handlers.
    ''' </summary>
    Private mOptionsRoot As Xml.XmlElement
    Private mCounted As Boolean = False
    Private mCount As Integer

    '---------------------------------------
    Public Property Params As String
        Get
            ' mParams is raw XML; DoReadOption parses it and appends its root element to the
            ' options, so malformed text makes LoadXml throw during loading.
            Params = mParams
        End Get
        Set(ByVal value As String)
            mParams = value
        End Set
    End Property

    Public Property WordParams As String
        Get
            ' Handled like Params, but appended before it, so its types come first in tvType.
            WordParams = mWordParams
        End Get
        Set(ByVal value As String)
            mWordParams = value
        End Set
    End Property

    Public Property ObjType As CESEnum_objType
        Get
            ' Read only in DoReadOption, where esPR_ReportSchema suppresses the host form's
            ' options.
            ObjType = mObjType
        End Get
        Set(ByVal value As CESEnum_objType)
            mObjType = value
        End Set
    End Property
    '---------------------------------------

    Private Sub Function_Exp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The localized default title is replaced by formTitle when the caller passed a non-empty
        ' one.
        Me.Text = DpiScaler.LocalizeText("R2700", "输入表达式")
        If Len(mFormTitle) > 0 Then
            Me.Text = mFormTitle
        End If

        mExpWrapper.Conn(SessionContext.ConnState)              ' 连接数据库
        ' Setup runs in the order connection, host form, source tables, document type, before any
        ' options are read. If any step throws, the message is shown and Load returns early, so no
        ' option trees are built.
        Try
            If mHostRtId <> "" Then mExpWrapper.setRt(mHostRtId)
            If Len(mSourceTables) > 0 Then mExpWrapper.setDts(mSourceTables)
            If mCaxDocType > 0 Then
                ' Only a positive document type fetches a definition from CaxFunc and hands it to
                ' the wrapper.
                Dim docDTD As String = CaxFunc.GetCaxDD(mCaxDocType)
                mExpWrapper.SetCAXDD(mCaxDocType, docDTD)
            End If
        Catch ex As Exception
            ErrorControl.EchoMsg(ex.Message)
            Exit Sub
        End Try
        ' These four flags are cleared first; the Select Case then turns on the groups each use
        ' allows, and uses not listed leave these four False.
        Me.mOptionExists.hasDT_SysVar_Rep = False
        Me.mOptionExists.hasInputVar = False
        Me.mOptionExists.hasSysVar_Rep = False
        Me.mOptionExists.hasSysVar_User = False
        Select Case mUseFor
            Case Enum_esExpUseFor.esEXPUSER_SearchScheme_InputValue, Enum_esExpUseFor.esEXPUSER_SearchScheme_Join '高级查询 搜索方案 筛选数值 筛选关联
                Me.mOptionExists.hasInputVar = True
                Me.mOptionExists.hasDT_SysVar_Rep = True
                Me.mOptionExists.hasSysVar_User = True
                Me.mOptionExists.hasSysVar_CurrentForm = True
            Case Enum_esExpUseFor.esEXPUSE_4DB, Enum_esExpUseFor.esEXPUSE_4REP, Enum_esExpUseFor.esEsExUse_4FieldMapping
                Me.mOptionExists.hasDT_SysVar_Rep = True                      '常量 报表 数据库 字段映射
                Me.mOptionExists.hasSysVar_User = True
                Me.mOptionExists.hasSysVar_CurrentForm = True
            Case Enum_esExpUseFor.esEXPUSE_4OWC, Enum_esExpUseFor.esEXPUSE_4OmigaChart, Enum_esExpUseFor.esEXPUSE_4Sort
                Me.mOptionExists.hasSysVar_Rep = True
            Case Enum_esExpUseFor.esEXPUSE_4Format '报表格式设置
                Me.mOptionExists.hasDT_SysVar_Rep = True                      '常量 报表 数据库 格式
                Me.mOptionExists.hasSysVar_User = True
                Me.mOptionExists.hasSysVar_CurrentForm = True
            Case Enum_esExpUseFor.esEXPUSE_4calcu_group, Enum_esExpUseFor.esEXPUSE_4ColCalculu_CSTMLabel '汇总设置 自定义汇总标签
                Me.mOptionExists.hasDT_SysVar_Rep = True
            Case Enum_esExpUseFor.esExUse_4FilterMapping
                Me.mOptionExists.hasSysVar_User = True
                Me.mOptionExists.hasSysVar_CurrentForm = True         '取值映射维护
            Case Enum_esExpUseFor.esEsUse_Answer_Validate '反馈有效性验证
                Me.mOptionExists.hasSysVar_User = True
                Me.mOptionExists.hasSysVar_CurrentForm = True
            Case Enum_esExpUseFor.esEsUse_JobFlow_EventScript
                Me.mOptionExists.hasDT_SysVar_Rep = True
                Me.mOptionExists.hasSysVar_User = True
            Case Enum_esExpUseFor.esEXPUSE_4DB_WebApi
                Me.mOptionExists.hasDT_SysVar_Rep = True
                Me.mOptionExists.hasSysVar_User = True
                Me.mOptionExists.hasSysVar_CurrentForm = True
                Me.mOptionExists.hasSysVar_WebApi = True
            Case Enum_esExpUseFor.esEsUse_IO_DoubleCheck
                Me.mOptionExists.hasSysVar_User = True
        End Select
        ' Assigned before Initial, so the flags are in place when DoReadOption asks the wrapper
        ' for options.
        mExpWrapper.expOptionExists = Me.mOptionExists
        ' A wrapper error left from setup is raised as an exception out of the Load handler rather
        ' than shown as a message.
        If mExpWrapper.ErrNumber <> 0 Then
            Err.Raise(mExpWrapper.ErrNumber, , mExpWrapper.ErrDescription)
        End If
        Initial()       ' 初始化
        ' Setting SelectedNode raises AfterSelect, so the first type's options and the first
        ' option's description are filled at once.
        If Me.tvType.Nodes.Count > 0 Then Me.tvType.SelectedNode = Me.tvType.Nodes(0)
        If Me.tvOption.Nodes.Count > 0 Then Me.tvOption.SelectedNode = Me.tvOption.Nodes(0)
        ' Assigning the starting expression raises TextChanged, which enables OK.
        If Len(mExp) > 0 Then
            Me.txtExp.Text = mExp
        End If
        Me.NoticeLabel.Text = mNotice
        Me.cmdChooseDataSource.Visible = mShowDts
    End Sub


    '-'-------------'1. 初始化 ------------------
    Private Sub Initial()
        ' Start-up loading goes through here, while cmdChooseDataSource_Click calls DoReadOption
        ' directly to reload.
        DoReadOption()
    End Sub


    '------读取选项------------------------------------
    Private Sub DoReadOption()
        Dim i As Integer
        Dim strLeftTableName As String
        Dim lArray() As String
        Dim lUB As Integer
        Dim strXML As String
        '-----开始先是本身这个树的XML-------

        mOptionsRoot = mXmlDoc.CreateElement("options")
        ' A new mOptionsRoot is created on every call, so a reload after the data sources change
        ' discards all earlier options. Sources are merged in a fixed order: tables, WordParams,
        ' Params, host form, document XML, enum XML, then general options. That order becomes the
        ' order of types in tvType.
        If mSourceTables <> "" Then

            ' mSourceTables is comma-separated and each name is passed as is. For example, "A,B"
            ' makes two GetOptions_DT calls, one for A and one for B, each adding one root
            ' element.
            lArray = Split(mSourceTables, ",")
            lUB = UBound(lArray)
            For i = 0 To lUB
                strLeftTableName = lArray(i)        '取得左表名
                strXML = mExpWrapper.GetOptions_DT(strLeftTableName)
                ' An empty result means the wrapper failed; its error number and text are raised
                ' as an exception.
                If strXML = "" Then
                    Err.Raise(mExpWrapper.ErrNumber, , mExpWrapper.ErrDescription)
                End If
                mXmlDoc.LoadXml(strXML)
                If Not (mXmlDoc.DocumentElement Is Nothing) Then
                    mOptionsRoot.AppendChild(mXmlDoc.DocumentElement)
                End If
            Next
        End If
        If mWordParams <> "" Then           ' 文本参数
            mXmlDoc.LoadXml(mWordParams)
            If Not (mXmlDoc.DocumentElement Is Nothing) Then
                mOptionsRoot.AppendChild(mXmlDoc.DocumentElement)
            End If
        End If

        If mParams <> "" Then
            mXmlDoc.LoadXml(mParams)
            If Not (mXmlDoc.DocumentElement Is Nothing) Then
                mOptionsRoot.AppendChild(mXmlDoc.DocumentElement)
            End If
        End If

        If mHostRtId <> "" Then       ' 表单存在
            ' Report schema objects skip the host form's options entirely.
            If Me.ObjType <> CESEnum_objType.esPR_ReportSchema Then       '报表模板之类不用
                Dim blnUseOption As Boolean = True  '是否使用表单的可操作日期函数等
                ' For search schemes and field mapping the form's options are requested with
                ' blnUseOption False; mCreateOnly is passed through unchanged.
                If mUseFor = Enum_esExpUseFor.esEXPUSER_SearchScheme_InputValue OrElse mUseFor = Enum_esExpUseFor.esEXPUSER_SearchScheme_Join OrElse mUseFor = Enum_esExpUseFor.esEsExUse_4FieldMapping Then       '搜索方案
                    blnUseOption = False
                End If
                strXML = mExpWrapper.GetOptions_rtts(mHostRtId, mCreateOnly, blnUseOption)
                If strXML = "" Then
                    Err.Raise(mExpWrapper.ErrNumber, , mExpWrapper.ErrDescription)
                End If
                mXmlDoc.LoadXml(strXML)
                If Not (mXmlDoc.DocumentElement Is Nothing) Then
                    mOptionsRoot.AppendChild(mXmlDoc.DocumentElement)
                End If
            End If
        End If
        If Len(mCaxXml) > 0 Then
            mXmlDoc.LoadXml(mCaxXml)
            If Not (mXmlDoc.DocumentElement Is Nothing) Then
                mOptionsRoot.AppendChild(mXmlDoc.DocumentElement)
            End If
        End If
        If Len(mEnumXml) > 0 Then
            mXmlDoc.LoadXml(mEnumXml)
            If Not (mXmlDoc.DocumentElement Is Nothing) Then
                mOptionsRoot.AppendChild(mXmlDoc.DocumentElement)
            End If
        End If

        ' General options are read last on every call, even with no tables or host form.
        strXML = mExpWrapper.GetOptions()
        If strXML = "" Then
            Err.Raise(mExpWrapper.ErrNumber, , mExpWrapper.ErrDescription)
        End If
        mXmlDoc.LoadXml(strXML)
        If Not (mXmlDoc.DocumentElement Is Nothing) Then
            Dim root As XmlElement
            root = mXmlDoc.DocumentElement
            Dim count As Integer
            count = root.ChildNodes.Count
            ' Unlike the other sources, these are unwrapped: AppendChild moves each FirstChild out
            ' of root, so the loop ends when root is empty and the children sit directly under
            ' mOptionsRoot.
            While root.HasChildNodes
                mOptionsRoot.AppendChild(root.FirstChild)
            End While
        End If
        ' The type tree is rebuilt from the merged options every time they are read.
        DoAddTypes()
    End Sub


    '------第二将选项加入树中----------
    Private Sub DoAddTypes()
        Dim xelmX As XmlElement
        Dim xnlsX As XmlNodeList
        Dim strT, strK, strC As String
        ' Cleared first so a reload does not duplicate nodes.
        tvType.Clear()
        ' Every type element at any depth becomes a node, in document order; nested types keep
        ' their nesting because the parent's key is passed.
        xnlsX = mOptionsRoot.SelectNodes("//type")
        For Each xelmX In xnlsX
            strC = xelmX.GetAttribute("name")
            strK = xelmX.GetAttribute("key")
            Dim tXML As XmlElement = xelmX.ParentNode
            ' A type whose parent is not a type, such as mOptionsRoot or a source's root element,
            ' is added at the top level with an empty parent key.
            If tXML.Name <> "type" Then
                strT = ""
            Else
                strT = tXML.GetAttribute("key")
            End If
            ' The fifth argument is the text True only for types whose flag is 0. A missing or
            ' non-numeric flag makes the Double conversion throw, and nothing here catches it.
            Me.tvType.AddNode(strK, strC, strT, "", CStr(CType(xelmX.GetAttribute("flag"), Double) = 0), False, False, False, Nothing, -1)
        Next
    End Sub

    '-----3. 单击结点时将相应下属选项加入树中---------------------

    Private Sub tvType_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvType.AfterSelect
        Dim xelmTarget As XmlElement
        Dim strKey As String
        Dim intFlag As Integer
        Me.txtComment.Text = ""
        ' tvOption is hidden while refilled and shown again by the branch that fills it; when the
        ' key matches no type it stays hidden.
        Me.tvOption.Visible = False
        Try
            strKey = e.Node.Name
            ' The node's Name is the key given in DoAddTypes, so this finds the first type element
            ' with that key anywhere in the options.
            xelmTarget = mOptionsRoot.SelectSingleNode("//type[@key = '" & strKey & "']")
            If xelmTarget Is Nothing Then
                Exit Sub
            Else
                ' flag goes through an implicit string-to-Integer conversion; a missing flag
                ' throws and is reported by the Catch below.
                intFlag = xelmTarget.GetAttribute("flag")
                ' Flag 2 types have no option list. The option tree is left empty, and an input
                ' dialog asks for text, which is inserted at the caret after a space; then the
                ' first placeholder is selected.
                If intFlag = 2 Then
                    Me.tvOption.Clear()
                    Me.tvOption.Visible = True
                    Dim frmInput = New frmDgn_Exp_Input
                    Dim strChar As String = ""
                    Dim drInput As System.Windows.Forms.DialogResult
                    drInput = frmInput.ShowAndReturn(strChar)
                    If drInput = Windows.Forms.DialogResult.OK Then
                        Me.txtExp.SelectedText = " " & Trim(strChar)
                        ShowStylesOfMove()
                        Me.txtExp.Focus()
                    End If
                    Exit Sub
                ElseIf intFlag = 3 Then
                    FillTypeToOptions(xelmTarget)
                    Exit Sub
                Else
                    FillTypeToOptions(xelmTarget)
                End If
            End If
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

    End Sub

    '填充选项 当按下类别时将相应选项加入树中
    Private Sub FillTypeToOptions(ByVal tempNode As XmlElement)
        Dim xelmX As XmlElement
        Dim xnlsX As XmlNodeList
        Dim strSyntax As String
        Dim strPa As String
        Dim strSubSyntax As String

        Me.tvOption.Clear()
        Me.tvOption.Visible = True

        Dim ri, rJ, nn As Integer
        ' Selects the clicked type itself plus every descendant type that has at least one option
        ' child, so one click lists the options of nested types too. The self match is kept even
        ' without options; the checks below then skip it.
        xnlsX = tempNode.SelectNodes(".|.//type[option]")
        If xnlsX.Count = 0 Then
            Exit Sub
        End If
        For Each xelmX In xnlsX
            If xelmX.ChildNodes.Count = 0 Then GoTo NextLoop
            ' Only types with flag 0 or 1 also get each option's child elements as second-level
            ' nodes.
            ri = xelmX.GetAttribute("flag")
            For Each xelmY As XmlElement In xelmX.ChildNodes
                ' The first child that is not an option element jumps to NextLoop, ending the
                ' handling of this type, so options placed after such a child are not listed.
                If xelmY.Name <> "option" Then GoTo NextLoop
                strSyntax = xelmY.GetAttribute("syntax")            '一号元素
                strPa = strSyntax
                ' The syntax serves as both key and text, and strPa keeps it as the parent key for
                ' the sub-options.
                Me.tvOption.AddNode(strSyntax, strSyntax, "", "", "", False, False, False, -1)

                If ri = 0 Or ri = 1 Then         '有子元素
                    nn = xelmY.ChildNodes.Count
                    For rJ = 0 To nn - 1
                        ' Text and comment nodes under an option are skipped; an element child
                        ' without a syntax attribute throws, which the caller's Catch reports.
                        If xelmY.ChildNodes(rJ).NodeType <> XmlNodeType.Element Then GoTo NextLoop2
                        strSubSyntax = xelmY.ChildNodes.Item(rJ).Attributes("syntax").Value

                        Me.tvOption.AddNode(strSubSyntax, strSubSyntax, strPa, "", "", False, False, False, -1)
NextLoop2:
                    Next

                End If
            Next                         '子元素
NextLoop:
        Next
        ' Selecting the first option raises AfterSelect, which shows its description.
        If Me.tvOption.Nodes.Count > 0 Then Me.tvOption.SelectedNode = Me.tvOption.Nodes(0)
        Me.tvOption.Scrollable = True
        Exit Sub
    End Sub


    '-----4. 单击选项时将相应的说明加入下面的文字框---------------------
    '-----------------<< 单击选项 >> -----------------------------
    Private Sub tvOption_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvOption.AfterSelect
        If e.Node Is Nothing Then Exit Sub
        ' The node text is the syntax string, used to look the option up again.
        FillOptionsToComment(e.Node.Text)
    End Sub

    '填充注矶节点的注解
    Private Sub FillOptionsToComment(ByVal strSyntax As String)
        Me.txtComment.Text = ""

        Dim xelmX As XmlElement
        ' Matches the first option anywhere in the merged options with this syntax and a non-empty
        ' desc, so equal syntax strings in different types share the first one's description.
        xelmX = mOptionsRoot.SelectSingleNode("//option[./@syntax='" & strSyntax & "' and @desc!='' ]")
        If xelmX Is Nothing Then
            Exit Sub
        End If

        ' Line feeds become CRLF so the text box shows real line breaks; a desc of a, LF, b
        ' displays as two lines.
        Me.txtComment.Text = Replace(xelmX.GetAttribute("desc"), Chr(10), vbCrLf)
        xelmX = Nothing
    End Sub

    '-----5. 双击选项区时将选项双击的内容加入表达式-------------------
    Private Sub tvOption_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvOption.NodeMouseDoubleClick
        ' Inserts the text of the tree's current node, the same syntax string the user sees.
        InsertToExpression(Me.tvOption.CurrentNode().Text)
    End Sub


    Private Sub InsertToExpression(ByVal strSyntax As String)
        Dim ptr As Integer
        Dim strSource, strText As String
        strSource = strSyntax
        ' Options equal to localized text 6306 or 6307 get a leading line break so they start a
        ' new line of the expression.
        If strSource = DpiScaler.LocalizeText(6306) Or strSource = DpiScaler.LocalizeText(6307) Then
            strSource = vbCrLf & strSource
        End If
        '---------------如果是日期两个以上的函数
        If InStr(strSource, DpiScaler.LocalizeText(2722), CompareMethod.Text) > 0 And InStr(strSource, DpiScaler.LocalizeText(2723), CompareMethod.Text) > 0 Then
            Dim fx As New frmDgn_Exp_DateStyle
            Dim ptrX As Integer = 0
            Dim strMsg As String = ""
            If fx.ShowAndReturn(ptrX, strMsg) = Windows.Forms.DialogResult.OK Then
                Dim ptrt As Integer = InStrRev(strSource, ",", -1, CompareMethod.Text)
                ' ptrX 0 puts strMsg in place of the last argument; any other value drops it with
                ' its comma. Example: for F(a,b,T), where T is text 2723, the last comma is at 6.
                ' Left gives F(a,b and the tail ,T) becomes ,M) or ), so the result is F(a,b,M) or
                ' F(a,b).
                If ptrX = 0 Then
                    strSource = Strings.Left(strSource, ptrt - 1) & Replace(strSource, "," & DpiScaler.LocalizeText(2723), "," & strMsg, ptrt, -1, CompareMethod.Text)
                Else
                    strSource = Strings.Left(strSource, ptrt - 1) & Replace(strSource, "," & DpiScaler.LocalizeText(2723), "", ptrt, -1, CompareMethod.Text)
                End If
            End If
        End If
        '-----------------在指定位置插入文本---------------
        If Me.txtExp.SelectionLength = 0 Then   '长度为零
            ptr = Me.txtExp.SelectionStart

            strText = Me.txtExp.Text

            If strText = "" Then
                Me.txtExp.Text = Trim(strSource)
                Me.txtExp.SelectionStart = Len(Trim(strSource))
            ElseIf ptr = 0 Then
                Me.txtExp.Text = Trim(strSource) & " " & strText
            ElseIf ptr = Len(strText) Then
                ' At the end the syntax follows a space and the caret goes to the new end: A+B
                ' with X becomes A+B X, caret 5.
                Me.txtExp.Text = strText & " " & Trim(strSource)
                Me.txtExp.SelectionStart = Len(Me.txtExp.Text)
            Else
                ' ptr is 0-based, so it equals the count of characters before the caret that Mid
                ' keeps. Example: text A+B, caret 1, syntax X gives A, X, a space and +B. The text
                ' becomes AX +B with the caret at 2, just after X.
                Me.txtExp.Text = Mid(strText, 1, ptr) & Trim(strSource) & " " & Mid(strText, ptr + 1)
                Me.txtExp.SelectionStart = ptr + Len(Trim(strSource))
            End If

        Else    '长度不为零
            Me.txtExp.SelectedText = Trim(strSource)
        End If
        '-----------------现在开始涉及小于号等问题--------------

        ShowStylesOfMove()      '.movearea, .move

        Me.txtExp.Focus()

        ' OK is enabled again even if an earlier Verify disabled it.
        Me.cmdOk.Enabled = True

    End Sub

    '---------------------1.显示样式

    Private Function ShowStylesOfMove() As Integer
        '搜索 < 和 < > 之间的文字如果有 -- > show
        Dim lngPos As Integer = 0
        Dim ptrL As Integer
        Dim ptrU As Integer
        Dim strText As String = Me.txtExp.Text

        ' Finds the first < that starts neither <= nor <>, so comparison operators are not taken
        ' for placeholders, then selects up to the next >. Example: in a <= b + <fld>, the < at 3
        ' is skipped and the one at 10 pairs with > at 14. SelectionStart 9 and length 5 then
        ' select <fld>.
        ptrL = InStr(1, strText, "<", CompareMethod.Text)
        Do While ptrL > 0
            If Mid(strText, ptrL + 1, 1) = "=" Or Mid(strText, ptrL + 1, 1) = ">" Then
                ptrL = ptrL + 1
                ptrL = InStr(ptrL, strText, "<", CompareMethod.Text)
            Else
                Exit Do
            End If
        Loop
        If ptrL <> 0 Then
            ptrU = InStr(ptrL, strText, ">", CompareMethod.Text)
            If ptrU <> 0 Then
                Me.txtExp.SelectionStart = ptrL - 1
                Me.txtExp.SelectionLength = ptrU - ptrL + 1
                lngPos = ptrL
            End If
        End If
        ' Returns the 1-based position of the selected <, or 0 when there is no complete
        ' placeholder; in that case the selection is left as it was.
        ShowStylesOfMove = lngPos
    End Function

    '--------------------2.
    '-----------------<<文本框都现在的文字发生改变时候>> ----------

    Private Sub txtExp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExp.TextChanged
        ' Any edit re-enables OK after a failed Verify disabled it; OK still re-verifies before
        ' closing.
        Me.cmdOk.Enabled = True
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    '3.
    '-----------------<<检查>>----------------
    Private Sub cmdVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerify.Click
        Dim strExp As String

        ' Line breaks count as spaces; a blank expression is not checked and leaves OK as it is.
        strExp = Replace(Me.txtExp.Text, vbNewLine, "  ")
        If Trim(strExp) = "" Then Exit Sub       ' null 通过，控制在函数中实现
        ' The text box itself is trimmed before checking, so outer spaces are removed even when
        ' the check fails.
        Me.txtExp.Text = Trim(Me.txtExp.Text)
        Dim ss As String = ""
        ' mTypeRequired is the type given to ShowAndReturn; mExpIsFld and mExpType are passed
        ' along and are what OK later returns.
        If mExpWrapper.Verify(mTypeRequired, Replace(Me.txtExp.Text, vbNewLine, " "), ss, mExpIsFld, mExpType) = True Then
            '------并无出错------------
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("2711", ""))
            Me.cmdOk.Enabled = True
        Else
            ErrorControl.EchoMsg(mExpWrapper.ErrDescription)
            Me.txtExp.Focus()
            ' A failed check disables OK until the text changes or an option is inserted.
            Me.cmdOk.Enabled = False
        End If

    End Sub


    '-----<<界面部分>>赋值语法码-------------------
    '-----------------<< 单击 + 等时候 >>----------------------------

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Each operator button replaces the selection, or inserts at the caret, with its caption
        ' after a space, so the caption is the exact token inserted.
        Me.txtExp.SelectedText = " " & Me.Button1.Text
    End Sub

    Private Sub cmdAddPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.txtExp.SelectedText = " " & Me.Button2.Text
    End Sub

    Private Sub cmdAddEsProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Multiply and divide insert fixed text rather than a caption.
        Me.txtExp.SelectedText = " *"
    End Sub

    Private Sub cmdEsDevide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.txtExp.SelectedText = " /"
    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.txtExp.SelectedText = " " & Me.Button5.Text
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.txtExp.SelectedText = " " & Me.Button6.Text
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.txtExp.SelectedText = " " & Me.Button7.Text
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Me.txtExp.SelectedText = " " & Me.Button8.Text
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.txtExp.SelectedText = " " & Me.Button9.Text
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Me.txtExp.SelectedText = " " & Me.Button10.Text
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Me.txtExp.SelectedText = " " & Me.Button11.Text
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Me.txtExp.SelectedText = " " & Me.Button12.Text
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Me.txtExp.SelectedText = " " & Me.Button13.Text
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Me.txtExp.SelectedText = " " & Me.Button14.Text
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Me.txtExp.SelectedText = " " & Me.Button15.Text
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Me.txtExp.SelectedText = " " & Me.Button16.Text
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' Concatenation gets a space on both sides.
        Me.txtExp.SelectedText = " & "
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' These two buttons begin their token on a new line; OK and Verify turn the line break
        ' back into a space before checking.
        Me.txtExp.SelectedText = vbNewLine & " " & Me.Button18.Text
    End Sub

    Private Sub Button19_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Me.txtExp.SelectedText = vbNewLine & " " & Me.Button19.Text
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Me.txtExp.SelectedText = " " & Me.Button20.Text
    End Sub


    '4.
    '个处理部分

    '-----------------------<<OK>>--------------------------------------------------

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim strMsg As String

        ' A blank expression is accepted without verification; otherwise a failed check keeps the
        ' dialog open and shows the wrapper's error.
        strMsg = Replace(Me.txtExp.Text, vbNewLine, " ")
        If Trim(strMsg) <> "" Then
            Dim strX As String = ""
            If mExpWrapper.Verify(mTypeRequired, strMsg, strX, mExpIsFld, mExpType) = False Then
                ErrorControl.EchoMsg(mExpWrapper.ErrDescription)
                Exit Sub
            End If
        End If
        ' The trimmed text keeps its line breaks, and only the checked copy had them turned into
        ' spaces, so the returned expression can differ from the text that was verified.
        mExp = Trim(Me.txtExp.Text)     '需要返回（可能不同)


        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Private Sub cmdChooseDataSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdChooseDataSource.Click

        Dim frm As New JoinTableDialog
        Dim strLeftRm As String
        Dim strOld As String = ""
        Dim strJOldJoinCond As String = ""
        ' The old table list and join condition are kept so a change made through the join dialog
        ' can be detected below.
        strOld = Me.mSourceTables
        strJOldJoinCond = mJoinCond
        If frm.ShowJoinDialog(mSourceTables, mJoinCond, Me.mHostRtId, "", True, 0) = Windows.Forms.DialogResult.OK Then
            ' On OK the wrapper gets the new table list and all option trees are rebuilt from
            ' scratch.
            mExpWrapper.setDts(mSourceTables)
            DoReadOption()
        End If

        ' When tables were already set and the list changed, references to the tables that were
        ' dropped are removed from the expression. A separate wrapper bound to the host form does
        ' this.
        If strOld <> "" And strOld <> mSourceTables Then
            strLeftRm = PubFunc.SetMinus(strOld, mSourceTables, ",")
            If Me.txtExp.Text <> "" Then
                ' This wrapper is bound only to the host form, and strE is read back after
                ' removeDt; the dialog's own wrapper keeps its tables.
                Dim cwTemp As New cExpressionWrapper
                cwTemp.Conn(SessionContext.ConnState)
                cwTemp.setRt(Me.mHostRtId)
                Dim strE As String = Me.txtExp.Text
                cwTemp.removeDt(strLeftRm, strE, 4)
                Me.txtExp.Text = strE
            End If
        End If

    End Sub

    Private Sub btnCellSelector_Click(sender As Object, e As EventArgs) Handles btnCellSelector.Click
        Try
            ' The dialog is hidden so the spreadsheet window is reachable for picking.
            Me.Hide()
            ' The window whose handle is stored in session settings is brought to the front before
            ' the selector event is raised.
            ControlHelper.ActivateWindow(SessionContext.PropSettings.ExcelAppHwnd)
            Dim sRng As String = ""
            ObtaTorEvent.RaiseEventOpenCellSelector(sRng)
            ' Dollar signs are stripped, so an absolute reference such as $A$1 is inserted as A1;
            ' an empty result inserts nothing.
            If sRng <> "" Then InsertToExpression(sRng.Replace("$", ""))
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        Finally
            ' The Finally block shows and activates the dialog again even when the selector
            ' throws.
            Me.Show()
            Me.Activate()
        End Try
    End Sub
End Class
End Namespace
