Option Compare Text
Imports System.Text
Imports CLDBCommon

Namespace ClESRule
    ''' <summary>
    ''' The expression service of the editor: the options it offers (fields of the data tables set
    ''' by setDts and of the form set by setRt, functions, operators, system variables), and Verify,
    ''' which parses an expression, checks that the tables and fields it names exist and gives its
    ''' type. Field references are written "table.field".
    ''' </summary>
    Public Class cExpressionWrapper
        Private Const SysVarPrefix As String = "系统变量"
        Private Const InputVarPrefix As String = "输入"
        ''' <summary>name|result type|min args|max args|syntax|description|group; result a type (1 text, 2 number, 3 date), -1/-2 that of argument 1/2.</summary>
        Private Shared ReadOnly FuncDefs() As String = {
            "Left|1|2|2|Left(<字符串>,<长度>)|从左边取指定长度的字符|T", "Right|1|2|2|Right(<字符串>,<长度>)|从右边取指定长度的字符|T",
            "Mid|1|2|3|Mid(<字符串>,<开始>,<长度>)|从指定位置取字符|T", "Len|2|1|1|Len(<字符串>)|字符串的长度|T",
            "Trim|1|1|1|Trim(<字符串>)|去掉两边的空格|T", "Upper|1|1|1|Upper(<字符串>)|转为大写|T", "Lower|1|1|1|Lower(<字符串>)|转为小写|T",
            "Replace|1|3|3|Replace(<字符串>,<查找>,<替换为>)|替换字符|T", "InStr|2|2|2|InStr(<字符串>,<查找>)|查找字符的位置|T",
            "Abs|2|1|1|Abs(<数值>)|绝对值|N", "Round|2|1|2|Round(<数值>,<小数位>)|四舍五入|N", "Int|2|1|1|Int(<数值>)|取整|N",
            "Mod|2|2|2|Mod(<数值>,<除数>)|余数|N", "Sum|2|1|1|Sum(<数值>)|合计|N", "Avg|2|1|1|Avg(<数值>)|平均|N",
            "Count|2|1|1|Count(<表达式>)|计数|N", "Max|-1|1|1|Max(<表达式>)|最大值|N", "Min|-1|1|1|Min(<表达式>)|最小值|N",
            "ToNumber|2|1|1|ToNumber(<字符串>)|字符转为数值|N",
            "Today|3|0|0|Today()|当前日期|D", "Now|3|0|0|Now()|当前日期时间|D", "Year|2|1|1|Year(<日期>)|年份|D",
            "Month|2|1|1|Month(<日期>)|月份|D", "Day|2|1|1|Day(<日期>)|日|D", "DateAdd|3|3|3|DateAdd(<单位>,<数量>,<日期>)|日期加减|D",
            "DateDiff|2|3|3|DateDiff(<单位>,<开始日期>,<结束日期>)|两个日期的差|D", "ToDate|3|1|2|ToDate(<字符串>,<格式>)|字符转为日期|D",
            "ToChar|1|1|2|ToChar(<日期或数值>,<格式>)|转为字符|D",
            "IIf|-2|3|3|IIf(<条件>,<真值>,<假值>)|按条件取值|O", "IsNull|-1|2|2|IsNull(<表达式>,<替代值>)|空值时取替代值|O"}
        Private Shared ReadOnly SysVarNames() As String = {"当前用户", "用户编号", "当前部门", "当前日期", "当前时间"}
        Private Shared ReadOnly SysVarCodes() As String = {"vUserName", "vUserId", "vDeptName", "vDate", "vTime"}
        Private Shared ReadOnly SysVarTypes() As Integer = {1, 2, 1, 3, 3}

        Private mDb As IDBAccessor
        Private mErrNumber As Integer
        Private mErrDescription As String = ""
        Private mRtId As String = ""
        Private mCaxDocType As Integer
        Private mCaxDD As String = ""
        ''' <summary>Fields of each known table (data tables and the form's tables), name to type.</summary>
        Private ReadOnly mTables As New Dictionary(Of String, Dictionary(Of String, Integer))(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly mRtTables As New List(Of String)
        ''' <summary>Real names in the database: "table" and "table.field" to the table's and field's real name.</summary>
        Private ReadOnly mRealNames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Public expOptionExists As CESType_ExpOptionExists

        Private Structure Tok
            Public Kind As Char     ' n number, s string, i name, o operator, p placeholder, e end
            Public Text As String
            Public Pos As Integer
        End Structure
        Private mToks As List(Of Tok)
        Private mPos As Integer
        Private mSingleFld As Boolean

        Public ReadOnly Property ErrNumber As Integer
            Get
                Return mErrNumber
            End Get
        End Property

        Public ReadOnly Property ErrDescription As String
            Get
                Return mErrDescription
            End Get
        End Property

        Private Function SetErr(ByVal num As Integer, ByVal desc As String) As Boolean
            mErrNumber = num
            mErrDescription = desc
            Return False
        End Function

        Public Sub Conn(ByVal conn As ESCore3.CESTypeConnState)
            SetErr(0, "")
            Try
                mDb = DBHelper.CreateDba2Local(conn.db, conn.server)
            Catch ex As Exception
                SetErr(-1, ex.Message)
            End Try
        End Sub

        ''' <summary>The form whose tables the expression may name.</summary>
        Public Sub setRt(ByVal rtId As String)
            mRtId = rtId
            For Each t As String In mRtTables
                mTables.Remove(t)
            Next
            mRtTables.Clear()
            If String.IsNullOrEmpty(rtId) OrElse mDb Is Nothing Then Exit Sub
            For Each name As String In RtTableNames(rtId)
                If LoadTable(name) Then mRtTables.Add(name)
            Next
        End Sub

        ''' <summary>The data tables (comma list) the expression may name; they replace those set before.</summary>
        Public Sub setDts(ByVal dts As String)
            Dim keep As New List(Of String)(mTables.Keys)
            For Each t As String In keep
                If Not mRtTables.Contains(t) Then mTables.Remove(t)
            Next
            For Each t As String In Split(dts, ",")
                t = Trim(t)
                If t <> "" AndAlso Not LoadTable(t) Then
                    Throw New ApplicationException(mErrDescription)
                End If
            Next
        End Sub

        Public Sub SetCAXDD(ByVal docType As Integer, ByVal dd As String)
            mCaxDocType = docType
            mCaxDD = dd
        End Sub

        ''' <summary>Reads the columns of a table or view of the database into mTables.</summary>
        Private Function LoadTable(ByVal name As String) As Boolean
            If mTables.ContainsKey(name) Then Return True
            If mDb Is Nothing Then Return SetErr(-1, "未连接数据库。")
            Dim flds As Dictionary(Of String, Integer) = TableFields(name)
            If flds.Count = 0 Then Return SetErr(-2147190001, "数据表 " & name & " 不存在。")
            mTables(name) = flds
            Return True
        End Function

        ''' <summary>
        ''' The fields of a data table (es_dt), a view (es_view) or else a table of the database, with
        ''' their types; the real names of the table and its fields go to mRealNames.
        ''' </summary>
        Private Function TableFields(ByVal name As String) As Dictionary(Of String, Integer)
            Dim r As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            Dim ps As New cESParams
            DBHelper.SetCol(ps, "t", name)
            For Each sql As String In {"select d.RealName, f.FldName, f.RealName, f.BaseType from es_dt d join es_dtf f on f.DtId = d.DtId where d.DtName = ? order by f.OrdNo, f.DtfId",
                                       "select v.ViewName, f.FldName, f.FldName, f.BaseType from es_view v join es_viewf f on f.ViewId = v.ViewId where v.ViewName = ? order by f.OrdNo",
                                       "select TABLE_NAME, COLUMN_NAME, COLUMN_NAME, DATA_TYPE from information_schema.COLUMNS where TABLE_SCHEMA = database() and TABLE_NAME = ? order by ORDINAL_POSITION"}
                Using rs As IESRecordset = mDb.ExecQuery(sql, ps)
                    Do While Not rs.eof
                        mRealNames(name) = CStr(rs.fields(0))
                        mRealNames(name & "." & CStr(rs.fields(1))) = CStr(rs.fields(2))
                        Dim dt As String = CStr(rs.fields(3))
                        r(CStr(rs.fields(1))) = If(IsNumeric(dt), CInt(dt), If(dt Like "*char*" OrElse dt Like "*text*", 1, If(dt Like "date*" OrElse dt = "time" OrElse dt = "timestamp", 3, If(dt Like "*blob*" OrElse dt Like "*binary*", 7, 2))))
                        rs.MoveNext()
                    Loop
                End Using
                If r.Count > 0 Then Exit For
            Next
            Return r
        End Function

        ''' <summary>The data tables of the form rtId.</summary>
        Private Function RtTableNames(ByVal rtId As String) As List(Of String)
            Dim r As New List(Of String)
            Dim ps As New cESParams
            DBHelper.SetCol(ps, "r", CInt(Val(rtId)))
            Using rs As IESRecordset = mDb.ExecQuery("select d.DtName from es_rtt t join es_dt d on d.DtId = t.DtId where t.RtId = ? order by t.OrdNo, t.RttId", ps)
                Do While Not rs.eof
                    r.Add(CStr(rs.fields(0)))
                    rs.MoveNext()
                Loop
            End Using
            Return r
        End Function

        ''' <summary>The system variables: full names ("系统变量.x") and their codes, comma lists in the same order.</summary>
        Public Sub GetSysVar(ByRef fullNames As String, ByRef codes As String)
            fullNames = SysVarPrefix & "." & String.Join("," & SysVarPrefix & ".", SysVarNames)
            codes = String.Join(",", SysVarCodes)
        End Sub

        Private Shared Function TypeName_(ByVal t As Integer) As String
            Select Case t
                Case 1 : Return "字符"
                Case 2 : Return "数值"
                Case 3 : Return "日期"
                Case 9 : Return "逻辑"
                Case Else : Return "任意"
            End Select
        End Function

        Private Shared Function NewType(ByVal doc As Xml.XmlDocument, ByVal parent As Xml.XmlNode, ByVal key As String, ByVal name As String, ByVal flag As Integer) As Xml.XmlElement
            Dim e As Xml.XmlElement = doc.CreateElement("type")
            e.SetAttribute("key", key)
            e.SetAttribute("name", name)
            e.SetAttribute("flag", CStr(flag))
            parent.AppendChild(e)
            Return e
        End Function

        Private Shared Sub NewOption(ByVal doc As Xml.XmlDocument, ByVal parent As Xml.XmlNode, ByVal syntax As String, ByVal desc As String)
            Dim e As Xml.XmlElement = doc.CreateElement("option")
            e.SetAttribute("syntax", syntax)
            e.SetAttribute("desc", desc)
            parent.AppendChild(e)
        End Sub

        ''' <summary>The fields of one data table as a type element; empty (with the error set) when the table is unknown.</summary>
        Public Function GetOptions_DT(ByVal tableName As String) As String
            If Not LoadTable(Trim(tableName)) Then Return ""
            Dim doc As New Xml.XmlDocument
            AddTableType(doc, doc, Trim(tableName), "dt.")
            Return doc.OuterXml
        End Function

        Private Sub AddTableType(ByVal doc As Xml.XmlDocument, ByVal parent As Xml.XmlNode, ByVal table As String, ByVal keyPrefix As String)
            Dim t As Xml.XmlElement = NewType(doc, parent, keyPrefix & table, table, 0)
            For Each f As KeyValuePair(Of String, Integer) In mTables(table)
                NewOption(doc, t, table & "." & f.Key, f.Key & " (" & TypeName_(f.Value) & ")")
            Next
        End Sub

        ''' <summary>The tables and fields of the form rtId as one type element.</summary>
        Public Function GetOptions_rtts(ByVal rtId As String, Optional ByVal createOnly As Boolean = False, Optional ByVal useOption As Boolean = True) As String
            If rtId <> mRtId Then setRt(rtId)
            Dim doc As New Xml.XmlDocument
            Dim root As Xml.XmlElement = NewType(doc, doc, "rt", "本表单", 1)
            For Each t As String In mRtTables
                AddTableType(doc, root, t, "rt.")
            Next
            Return doc.OuterXml
        End Function

        ''' <summary>The general options: functions, operators and the variable groups of expOptionExists.</summary>
        Public Function GetOptions() As String
            Dim doc As New Xml.XmlDocument
            Dim root As Xml.XmlElement = doc.CreateElement("options")
            doc.AppendChild(root)
            Dim fn As Xml.XmlElement = NewType(doc, root, "esFunc", "函数", 1)
            Dim groups As New Dictionary(Of String, Xml.XmlElement)
            Dim groupNames As String() = {"T", "字符函数", "N", "数值函数", "D", "日期函数", "O", "其它函数"}
            For i As Integer = 0 To groupNames.Length - 1 Step 2
                groups(groupNames(i)) = NewType(doc, fn, "esFunc" & groupNames(i), groupNames(i + 1), 1)
            Next
            For Each d As String In FuncDefs
                Dim p() As String = d.Split("|"c)
                NewOption(doc, groups(p(6)), p(4), p(5))
            Next
            Dim op As Xml.XmlElement = NewType(doc, root, "esOper", "运算符", 1)
            For Each o As String In {"and", "or", "not", "like", "is null", "is not null"}
                NewOption(doc, op, o, "")
            Next
            If expOptionExists.hasSysVar_User OrElse expOptionExists.hasDT_SysVar_Rep OrElse expOptionExists.hasSysVar_CurrentForm Then
                Dim sv As Xml.XmlElement = NewType(doc, root, "esSysVar", SysVarPrefix, 0)
                For i As Integer = 0 To SysVarNames.Length - 1
                    NewOption(doc, sv, SysVarPrefix & "." & SysVarNames(i), SysVarCodes(i) & " (" & TypeName_(SysVarTypes(i)) & ")")
                Next
            End If
            If expOptionExists.hasInputVar Then NewType(doc, root, "esInputVar", "输入变量", 2)
            If mCaxDD <> "" Then
                Try
                    Dim cax As New Xml.XmlDocument
                    cax.LoadXml(mCaxDD)
                    root.AppendChild(doc.ImportNode(cax.DocumentElement, True))
                Catch ex As Xml.XmlException
                End Try
            End If
            Return doc.OuterXml
        End Function

        ''' <summary>
        ''' Parses exp and checks it: the tables and fields it names must be known, the functions
        ''' known with the right number of arguments, the operands of the right types, and the result
        ''' of the type typeReq asks (Any, Object, Text and unknown take every type). On success
        ''' isFld tells whether it is a single field and expType gives its type; on failure msg and
        ''' ErrDescription hold the reason.
        ''' </summary>
        Public Function Verify(ByVal typeReq As Integer, ByVal exp As String, ByRef msg As String, ByRef isFld As Boolean, ByRef expType As Integer) As Boolean
            SetErr(0, "")
            msg = ""
            Try
                mToks = Tokenize(exp)
                mPos = 0
                mSingleFld = mToks.Count = 2 AndAlso mToks(0).Kind = "i"c AndAlso mToks(0).Text.Contains(".")
                Dim t As Integer = ParseOr()
                If mToks(mPos).Kind <> "e"c Then Throw Syntax("多余的内容 " & mToks(mPos).Text)
                If (typeReq = 2 OrElse typeReq = 3 OrElse typeReq = 9) AndAlso t <> 0 AndAlso t <> typeReq Then
                    Throw New ExpError(-2147190004, "表达式的类型是" & TypeName_(t) & "，这里需要" & TypeName_(typeReq) & "。")
                End If
                expType = t
                isFld = mSingleFld AndAlso mToks(0).Text.IndexOf("系统变量.", StringComparison.Ordinal) <> 0
                Return True
            Catch ex As ExpError
                msg = ex.Message
                Return SetErr(ex.Number, ex.Message)
            End Try
        End Function

        Private Class ExpError
            Inherits Exception
            Public ReadOnly Number As Integer
            Public Sub New(ByVal num As Integer, ByVal text As String)
                MyBase.New(text)
                Number = num
            End Sub
        End Class

        Private Function Syntax(ByVal text As String) As ExpError
            Return New ExpError(-2147190002, "表达式语法错误：" & text)
        End Function

        Private Shared Function IsNameChar(ByVal c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse AscW(c) > 127
        End Function

        Private Function Tokenize(ByVal s As String) As List(Of Tok)
            Dim r As New List(Of Tok)
            Dim i As Integer = 0
            Do While i < s.Length
                Dim c As Char = s(i)
                Dim st As Integer = i
                If Char.IsWhiteSpace(c) Then
                    i += 1 : Continue Do
                ElseIf c = "'"c OrElse c = """"c Then
                    i += 1
                    Do
                        If i >= s.Length Then Throw Syntax("字符串没有结束 " & s.Substring(st))
                        If s(i) = c Then
                            If i + 1 < s.Length AndAlso s(i + 1) = c Then i += 2 : Continue Do
                            Exit Do
                        End If
                        i += 1
                    Loop
                    i += 1
                    r.Add(New Tok With {.Kind = "s"c, .Text = s.Substring(st, i - st), .Pos = st})
                ElseIf Char.IsDigit(c) Then
                    Do While i < s.Length AndAlso (Char.IsDigit(s(i)) OrElse s(i) = "."c)
                        i += 1
                    Loop
                    r.Add(New Tok With {.Kind = "n"c, .Text = s.Substring(st, i - st), .Pos = st})
                ElseIf IsNameChar(c) Then
                    Do While i < s.Length AndAlso (IsNameChar(s(i)) OrElse s(i) = "."c OrElse (s(i) = "!"c AndAlso i + 1 < s.Length AndAlso Char.IsLetter(s(i + 1))))
                        i += 1
                    Loop
                    If i + 2 < s.Length AndAlso s(i) = "["c AndAlso s(i + 2) = "]"c Then i += 3
                    r.Add(New Tok With {.Kind = "i"c, .Text = s.Substring(st, i - st), .Pos = st})
                ElseIf c = "<"c AndAlso i + 1 < s.Length AndAlso IsNameChar(s(i + 1)) AndAlso Not Char.IsDigit(s(i + 1)) AndAlso s.IndexOf(">"c, i) > 0 _
                        AndAlso s.Substring(i, s.IndexOf(">"c, i) - i).IndexOf(" "c) < 0 Then
                    i = s.IndexOf(">"c, i) + 1
                    r.Add(New Tok With {.Kind = "p"c, .Text = s.Substring(st, i - st), .Pos = st})
                Else
                    Dim two As String = If(i + 1 < s.Length, s.Substring(i, 2), "")
                    If two = "<>" OrElse two = "<=" OrElse two = ">=" OrElse two = "!=" Then
                        i += 2
                    ElseIf "+-*/&=<>(),".IndexOf(c) >= 0 Then
                        i += 1
                    Else
                        Throw Syntax("不能识别的字符 " & c)
                    End If
                    r.Add(New Tok With {.Kind = "o"c, .Text = s.Substring(st, i - st), .Pos = st})
                End If
            Loop
            r.Add(New Tok With {.Kind = "e"c, .Text = "", .Pos = s.Length})
            Return r
        End Function

        Private Function Peek(ByVal text As String) As Boolean
            Dim t As Tok = mToks(mPos)
            Return (t.Kind = "o"c OrElse t.Kind = "i"c) AndAlso t.Text = text
        End Function

        Private Sub Expect(ByVal text As String)
            If Not Peek(text) Then Throw Syntax("缺少 " & text & If(mToks(mPos).Kind = "e"c, "", "，在 " & mToks(mPos).Text & " 处"))
            mPos += 1
        End Sub

        Private Sub NeedType(ByVal t As Integer, ByVal need As Integer, ByVal op As String)
            If t <> 0 AndAlso t <> need Then Throw New ExpError(-2147190004, "运算 " & op & " 需要" & TypeName_(need) & "，这里是" & TypeName_(t) & "。")
        End Sub

        Private Function ParseOr() As Integer
            Dim t As Integer = ParseAnd()
            Do While Peek("or")
                mPos += 1
                NeedType(t, 9, "or")
                NeedType(ParseAnd(), 9, "or")
                t = 9
            Loop
            Return t
        End Function

        Private Function ParseAnd() As Integer
            Dim t As Integer = ParseNot()
            Do While Peek("and")
                mPos += 1
                NeedType(t, 9, "and")
                NeedType(ParseNot(), 9, "and")
                t = 9
            Loop
            Return t
        End Function

        Private Function ParseNot() As Integer
            If Peek("not") Then
                mPos += 1
                NeedType(ParseNot(), 9, "not")
                Return 9
            End If
            Return ParseCompare()
        End Function

        Private Function ParseCompare() As Integer
            Dim t As Integer = ParseAdd()
            If Peek("is") Then
                mPos += 1
                If Peek("not") Then mPos += 1
                Expect("null")
                Return 9
            End If
            For Each op As String In {"=", "<>", "!=", "<", ">", "<=", ">=", "like"}
                If Peek(op) Then
                    mPos += 1
                    ParseAdd()
                    Return 9
                End If
            Next
            Return t
        End Function

        Private Function ParseAdd() As Integer
            Dim t As Integer = ParseMul()
            Do While Peek("+") OrElse Peek("-") OrElse Peek("&")
                Dim op As String = mToks(mPos).Text
                mPos += 1
                Dim t2 As Integer = ParseMul()
                If op = "&" OrElse (op = "+" AndAlso (t = 1 OrElse t2 = 1)) Then
                    t = 1
                ElseIf t = 3 Then
                    NeedType(t2, 2, op)
                Else
                    NeedType(t, 2, op)
                    NeedType(t2, 2, op)
                    t = 2
                End If
            Loop
            Return t
        End Function

        Private Function ParseMul() As Integer
            Dim t As Integer = ParseUnary()
            Do While Peek("*") OrElse Peek("/")
                Dim op As String = mToks(mPos).Text
                mPos += 1
                NeedType(t, 2, op)
                NeedType(ParseUnary(), 2, op)
                t = 2
            Loop
            Return t
        End Function

        Private Function ParseUnary() As Integer
            If Peek("-") Then
                mPos += 1
                Dim t As Integer = ParseUnary()
                NeedType(t, 2, "-")
                Return 2
            End If
            Return ParsePrimary()
        End Function

        Private Function ParsePrimary() As Integer
            Dim tk As Tok = mToks(mPos)
            Select Case tk.Kind
                Case "n"c
                    mPos += 1 : Return 2
                Case "s"c
                    mPos += 1 : Return 1
                Case "p"c
                    Throw Syntax("请填写 " & tk.Text)
                Case "e"c
                    Throw Syntax("表达式不完整")
                Case "o"c
                    If tk.Text = "(" Then
                        mPos += 1
                        Dim t As Integer = ParseOr()
                        Expect(")")
                        Return t
                    End If
                    Throw Syntax("不应出现 " & tk.Text)
            End Select
            mPos += 1
            If tk.Text = "null" Then Return 0
            If tk.Text = "true" OrElse tk.Text = "false" Then Return 9
            If Peek("(") Then Return ParseCall(tk.Text)
            Return NameType(tk.Text)
        End Function

        Private Function ParseCall(ByVal name As String) As Integer
            Dim def() As String = Nothing
            For Each d As String In FuncDefs
                If d.StartsWith(name & "|", StringComparison.OrdinalIgnoreCase) Then def = d.Split("|"c)
            Next
            If def Is Nothing Then Throw New ExpError(-2147190005, "函数 " & name & " 不存在。")
            Expect("(")
            Dim argTypes As New List(Of Integer)
            If Not Peek(")") Then
                argTypes.Add(ParseOr())
                Do While Peek(",")
                    mPos += 1
                    argTypes.Add(ParseOr())
                Loop
            End If
            Expect(")")
            If argTypes.Count < CInt(def(2)) OrElse argTypes.Count > CInt(def(3)) Then
                Throw New ExpError(-2147190006, "函数 " & def(0) & " 的参数个数不对：" & def(4))
            End If
            Dim r As Integer = CInt(def(1))
            If r < 0 Then r = argTypes(-r - 1)
            Return r
        End Function

        ''' <summary>The type of a name: a field "table.field", a system or input variable, a cell "Sheet!A1".</summary>
        Private Function NameType(ByVal name As String) As Integer
            If name.Contains("!") Then Return 0
            Dim dot As Integer = name.IndexOf("."c)
            If dot < 0 Then Throw Syntax("不能识别的名称 " & name & "，字段请写成 表名.字段名")
            Dim head As String = name.Substring(0, dot)
            Dim rest As String = name.Substring(dot + 1)
            If head = SysVarPrefix Then
                Dim k As Integer = Array.FindIndex(SysVarNames, Function(x) String.Equals(x, rest, StringComparison.OrdinalIgnoreCase))
                If k < 0 Then Throw New ExpError(-2147190003, "系统变量 " & rest & " 不存在。")
                Return SysVarTypes(k)
            End If
            If head = InputVarPrefix Then
                If rest.EndsWith("[N]") Then Return 2
                If rest.EndsWith("[D]") Then Return 3
                Return 1
            End If
            ' A three-part name is schema.table.field or x.table.field: the last two parts count.
            Dim parts() As String = name.Split("."c)
            If parts.Length > 2 Then
                head = parts(parts.Length - 2)
                rest = parts(parts.Length - 1)
            End If
            If Not mTables.ContainsKey(head) Then Throw New ExpError(-2147190001, "数据表 " & head & " 不在数据来源中。")
            If Not mTables(head).ContainsKey(rest) Then Throw New ExpError(-2147190003, "字段 " & name & " 不存在。")
            Return mTables(head)(rest)
        End Function

        ''' <summary>
        ''' The SQL of a verified expression: fields as `table`.`real field name` (tables are
        ''' aliased by their own names), string literals, system
        ''' and input variables (inputs, by name without the type mark) as ? parameters added to ps;
        ''' without ps (a view's definition takes no parameters) literals are written in, escaped.
        ''' </summary>
        Friend Function ToSql(ByVal exp As String, ByVal ps As cESParams, Optional ByVal inputs As Dictionary(Of String, String) = Nothing) As String
            Dim fnMap As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
                {"Mid", "SUBSTRING"}, {"Len", "CHAR_LENGTH"}, {"Int", "FLOOR"}, {"Today", "CURDATE"}, {"Now", "NOW"},
                {"IIf", "IF"}, {"IsNull", "IFNULL"}, {"ToNumber", "0+"}, {"ToChar", "CONCAT"}, {"ToChar2", "LEFT(DATE_FORMAT"},
                {"ToDate", "DATE"}, {"ToDate2", "STR_TO_DATE"}, {"DateAdd", "TIMESTAMPADD"}, {"DateDiff", "TIMESTAMPDIFF"}}
            Dim sb As New StringBuilder
            Dim toks As List(Of Tok) = Tokenize(exp)
            For k As Integer = 0 To toks.Count - 2
                Dim t As Tok = toks(k)
                Dim s As String = t.Text
                Select Case t.Kind
                    Case "s"c
                        Dim v As String = s.Substring(1, s.Length - 2).Replace(s(0) & s(0), s(0))
                        Dim arg As Integer, fn As String = CallOf(toks, k, arg), tail As String = ""
                        If arg = 0 AndAlso (fn = "DateAdd" OrElse fn = "DateDiff") Then
                            s = SqlDateUnit(v)
                            Exit Select
                        ElseIf arg = 1 AndAlso (fn = "ToChar" OrElse fn = "ToDate") Then
                            ' Each letter of a format stands for one character of the text: LEFT cuts %f's microseconds to MMM.
                            If fn = "ToChar" Then tail = ")," & v.Length
                            v = SqlDateFormat(v)
                        End If
                        If ps Is Nothing Then
                            s = "'" & v.Replace("\", "\\").Replace("'", "''") & "'"
                        Else
                            DBHelper.SetCol(ps, "p" & ps.Count, v)
                            s = "?"
                        End If
                        s &= tail
                    Case "o"c
                        If s = "!=" Then s = "<>"
                        If s = "&" Then Throw New ExpError(-2147190007, "查询中请用 ToChar 或 + 连接字符。")
                    Case "i"c
                        Dim dot As Integer = s.IndexOf("."c)
                        If toks(k + 1).Text = "(" Then
                            Dim n As Integer = ArgCount(toks, k + 1)
                            If fnMap.ContainsKey(s & n) Then s = fnMap(s & n) Else If fnMap.ContainsKey(s) Then s = fnMap(s)
                        ElseIf ps Is Nothing AndAlso dot > 0 AndAlso (s.Substring(0, dot) = SysVarPrefix OrElse s.Substring(0, dot) = InputVarPrefix) Then
                            Throw New ExpError(-2147190008, "视图中不能使用变量 " & s & "。")
                        ElseIf dot > 0 AndAlso s.Substring(0, dot) = SysVarPrefix Then
                            Dim code As String = SysVarCodes(Array.FindIndex(SysVarNames, Function(x) x = s.Substring(dot + 1)))
                            DBHelper.SetCol(ps, "p" & ps.Count, SysVarValue(code))
                            s = "?"
                        ElseIf dot > 0 AndAlso s.Substring(0, dot) = InputVarPrefix Then
                            Dim key As String = If(s.EndsWith("]"), s.Substring(0, s.Length - 3), s)
                            DBHelper.SetCol(ps, "p" & ps.Count, If(inputs IsNot Nothing AndAlso inputs.ContainsKey(key), inputs(key), Nothing))
                            s = "?"
                        ElseIf dot > 0 Then
                            Dim p() As String = s.Split("."c)
                            Dim tb As String = p(p.Length - 2), fl As String = p(p.Length - 1)
                            s = "`" & tb & "`.`" & If(mRealNames.ContainsKey(tb & "." & fl), mRealNames(tb & "." & fl), fl) & "`"
                        End If
                End Select
                sb.Append(s).Append(If(t.Kind = "i"c AndAlso toks(k + 1).Text = "(", "", " "))
            Next
            Return sb.ToString().Trim()
        End Function

        ''' <summary>The function whose argument token k is ("" outside a call), and in arg the argument's number from 0.</summary>
        Private Shared Function CallOf(ByVal toks As List(Of Tok), ByVal k As Integer, ByRef arg As Integer) As String
            Dim depth As Integer = 0
            arg = 0
            For j As Integer = k - 1 To 0 Step -1
                If toks(j).Kind <> "o"c Then Continue For
                If toks(j).Text = ")" Then depth += 1
                If toks(j).Text = "," AndAlso depth = 0 Then arg += 1
                If toks(j).Text = "(" Then
                    If depth = 0 Then Return If(j > 0 AndAlso toks(j - 1).Kind = "i"c, toks(j - 1).Text, "")
                    depth -= 1
                End If
            Next
            Return ""
        End Function

        ''' <summary>The number of arguments of the call whose "(" is token open.</summary>
        Private Shared Function ArgCount(ByVal toks As List(Of Tok), ByVal open As Integer) As Integer
            Dim depth As Integer = 0, n As Integer = If(toks(open + 1).Text = ")", 0, 1)
            For j As Integer = open + 1 To toks.Count - 1
                If toks(j).Kind <> "o"c Then Continue For
                If toks(j).Text = "(" Then depth += 1
                If toks(j).Text = "," AndAlso depth = 0 Then n += 1
                If toks(j).Text = ")" Then
                    If depth = 0 Then Exit For
                    depth -= 1
                End If
            Next
            Return n
        End Function

        ''' <summary>
        ''' The MariaDB unit of a DateAdd/DateDiff unit: its English name (year ... second) or a short
        ''' form (yyyy/yy, q/qq, m/mm, ww/wk, d/dd, h/hh, n/mi, s/ss).
        ''' </summary>
        Private Shared Function SqlDateUnit(ByVal unit As String) As String
            For Each g As String In {"year,yyyy,yy", "quarter,q,qq", "month,m,mm", "week,ww,wk", "day,d,dd", "hour,h,hh", "minute,n,mi", "second,s,ss"}
                If Array.IndexOf(g.Split(","c), unit.Trim().ToLowerInvariant()) >= 0 Then Return g.Split(","c)(0).ToUpperInvariant()
            Next
            Throw New ExpError(-2147190009, "日期单位 " & unit & " 不能识别。")
        End Function

        ''' <summary>
        ''' A format of the date-format dialog (YYYY, YY, MM, DD, HH, SS; MM after HH the minutes, MMM
        ''' the milliseconds) in MariaDB's DATE_FORMAT / STR_TO_DATE notation.
        ''' </summary>
        Private Shared Function SqlDateFormat(ByVal fmt As String) As String
            Dim codes As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
                {"YYYY", "%Y"}, {"YY", "%y"}, {"MMM", "%f"}, {"MM", "%m"}, {"DD", "%d"}, {"HH", "%H"}, {"SS", "%s"}}
            Dim afterHour As Boolean = False
            Return RegularExpressions.Regex.Replace(fmt.Replace("%", "%%"), "YYYY|YY|MMM|MM|DD|HH|SS",
                Function(m As RegularExpressions.Match) As String
                    afterHour = afterHour OrElse m.Value = "HH"
                    Return If(afterHour AndAlso m.Value = "MM", "%i", codes(m.Value))
                End Function, RegularExpressions.RegexOptions.IgnoreCase)
        End Function

        ''' <summary>The real name of a table set by setDts or setRt.</summary>
        Friend Function RealName(ByVal table As String) As String
            Return If(mRealNames.ContainsKey(table), mRealNames(table), table)
        End Function

        Private Shared Function SysVarValue(ByVal code As String) As Object
            Select Case code
                Case "vUserName" : Return If(SessionContext.User Is Nothing, "", SessionContext.User.Name)
                Case "vUserId" : Return SessionContext.ConnState.loginInfo.userId
                Case "vDeptName" : Return If(SessionContext.User Is Nothing, "", SessionContext.User.DeptName)
                Case "vDate" : Return Today
                Case Else : Return Now
            End Select
        End Function

        ''' <summary>
        ''' Takes out of exp the conditions (parts joined by and/or at the top level) that name a
        ''' field of the tables (comma list); an expression that is not such a list is emptied when
        ''' it names one of them.
        ''' </summary>
        Public Sub removeDt(ByVal tables As String, ByRef exp As String, Optional ByVal mode As Integer = 4)
            If String.IsNullOrEmpty(exp) OrElse String.IsNullOrEmpty(tables) Then Exit Sub
            Dim toks As List(Of Tok)
            Try
                toks = Tokenize(exp)
            Catch ex As ExpError
                Exit Sub
            End Try
            Dim names As New HashSet(Of String)(Split(tables, ","), StringComparer.OrdinalIgnoreCase)
            Dim parts As New List(Of String), joins As New List(Of String)
            Dim depth As Integer = 0, start As Integer = 0, hit As Boolean = False
            Dim hits As New List(Of Boolean)
            For Each t As Tok In toks
                If t.Kind = "o"c AndAlso t.Text = "(" Then depth += 1
                If t.Kind = "o"c AndAlso t.Text = ")" Then depth -= 1
                If t.Kind = "i"c AndAlso t.Text.Contains(".") Then
                    Dim p() As String = t.Text.Split("."c)
                    If names.Contains(p(p.Length - 2)) Then hit = True
                End If
                If t.Kind = "e"c OrElse (depth = 0 AndAlso t.Kind = "i"c AndAlso (t.Text = "and" OrElse t.Text = "or")) Then
                    parts.Add(Trim(exp.Substring(start, t.Pos - start)))
                    hits.Add(hit)
                    If t.Kind <> "e"c Then joins.Add(t.Text)
                    hit = False
                    start = t.Pos + t.Text.Length
                End If
            Next
            Dim sb As New StringBuilder
            For i As Integer = 0 To parts.Count - 1
                If hits(i) Then Continue For
                If sb.Length > 0 Then sb.Append(" " & joins(i - 1) & " ")
                sb.Append(parts(i))
            Next
            exp = sb.ToString()
        End Sub
    End Class
End Namespace
