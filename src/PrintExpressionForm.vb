' Lets the user edit a print expression as readable text in which bracketed tokens stand for page
' number, total pages, print time and a page sum over a field. It converts that text to a stored
' form in which tokens carry internal names and field ids. ShowExpressionDialog passes in the
' result set id and expression, Form_Load shows the expression, toolbar clicks insert tokens at
' the caret, and a click selects the whole token around the caret. On closing, the text is
' converted by Text2Exp, and both strings go back to the caller only on OK. Option Compare Text
' makes every = and <> on strings here case-insensitive, while the dictionaries still match keys
' case-sensitively.
Option Compare Text

Friend Class PrintExpressionForm
    Inherits ObtaTor.BaseDialogForm
    Const miR1 As Integer = 0
    Const miR2 As Integer = 1

    ''' <summary>
    ''' Token delimiters: tokens are written "[...]", and the parsers below split text at each of
    ''' these two characters.
    ''' </summary>
    Const mcsBriI As String = "["
    Const mcsBriVFld As String = "]"
    ''' <summary>
    ''' Keyed by internal token name; each value is the array built in lcGetBasicVb, with slot 0
    ''' holding the localized display text and slot 1 the internal name.
    ''' </summary>
    Dim mcsDic_Exp2Text As New Dictionary(Of String, String())
    ''' <summary>
    ''' Holds the same array instances keyed by display text, so both conversion directions read one
    ''' pair.
    ''' </summary>
    Dim mcsDic_Text2Exp As New Dictionary(Of String, String())
    Dim mcsExp As String
    Dim mcsExpConverted As String
    Dim mcsRtId As String  '传入的结果集编号
    ''' <summary>
    ''' Maps a field's display name (table.field, or the bare name returned by the field picker) to
    ''' its id; mcsDic_Id2Dpl is the reverse, and both are filled only together by the
    ''' three-argument lcFillFldIdRelation.
    ''' </summary>
    Dim mcsDic_Dpl2Id As New Dictionary(Of String, String)
    Dim mcsDic_Id2Dpl As New Dictionary(Of String, String)
    ''' <summary>
    ''' Tables of the result set once loaded; while it is not Nothing, lcFillFldIdRelation does not
    ''' read the repository again.
    ''' </summary>
    Dim mcsRts As ESRtTables
    Dim mcsRtsRepo As New ESRtTableRepo

    ''' <summary>
    ''' The id and expression are stored in fields before ShowDialog so that Form_Load and the field
    ''' lookups can use them; Exp and expconverted are overwritten only on OK and otherwise keep the
    ''' caller's values.
    ''' </summary>
    Function ShowExpressionDialog( _
        ByVal sResultSetId As String, _
            ByRef Exp As String, _
            ByRef expconverted As String) _
        As DialogResult
        Dim dr As DialogResult

        mcsRtId = sResultSetId

        mcsExp = Exp

        dr = ShowDialog()

        If dr = DialogResult.OK Then
            Exp = mcsExp
            expconverted = mcsExpConverted
        End If

        ShowExpressionDialog = dr
    End Function

    ''' <summary>
    ''' Sets the same result set id that ShowExpressionDialog sets, so it can be given without going
    ''' through that method.
    ''' </summary>
    WriteOnly Property TableName() As String
        Set(ByVal value As String)
            mcsRtId = value
        End Set
    End Property
    ''' <summary>
    ''' Turns display text into the stored form. Characters gather until a bracket; at "]" the
    ''' gathered text is a token and is looked up, at "[" it is literal text and is copied. If the
    ''' PageNumber text is P, " [P] x" becomes " [PageNumber] x". A token that matches nothing loses
    ''' its content and leaves "[]".
    ''' </summary>
    Private Function Text2Exp(ByVal sStr As String) As String
        Dim cnt1 As Integer
        Dim cnt As Integer
        Dim col_c As Collection
        Dim xStr As String = ""
        Dim sc1 As String, sc1_Txt As String, sc1_Exp As String
        Dim tmp As String, idx As Integer
        col_c = New Collection

        ' The leading "]" closes an empty token and the trailing "[" flushes the last literal run,
        ' so text before the first and after the last token is handled like any other; both marks
        ' are stripped at the end.
        sStr = mcsBriVFld + sStr + mcsBriI

        For cnt1 = 1 To Len(sStr)
            sc1 = Mid(sStr, cnt1, 1)
            If sc1 = mcsBriVFld Or sc1 = mcsBriI Then
                sc1_Txt = ""
                For cnt = 1 To col_c.Count
                    sc1_Txt = sc1_Txt & col_c.Item(cnt)
                Next
                If sc1 = mcsBriVFld Then
                    If mcsDic_Text2Exp.ContainsKey(sc1_Txt) Then
                        sc1_Exp = mcsDic_Text2Exp(sc1_Txt)(1)
                        xStr += sc1_Exp
                    Else
                        ' A page-sum token reads "S(table.field)", where S is the SumInPage
                        ' display text; only text before the first "(" is matched against the
                        ' dictionary.
                        idx = InStr(sc1_Txt, "(", CompareMethod.Text)

                        If idx > 1 Then
                            tmp = Microsoft.VisualBasic.Left(sc1_Txt, idx - 1)
                            If mcsDic_Text2Exp.ContainsKey(tmp) Then
                                If mcsDic_Text2Exp(tmp)(1) = "SumInPage" Then
                                    sc1_Exp = mcsDic_Text2Exp(tmp)(1)
                                    ' Takes the text between "(" and the last character; for
                                    ' "S(T.F)" idx is 2 and Mid(3, 3) gives "T.F", so the result
                                    ' is "SumInPage(" plus that field's id plus ")".
                                    tmp = Mid(sc1_Txt, idx + 1, Len(sc1_Txt) - idx - 1)
                                    ' Loads the template's fields once, also when picked fields are mapped already.
                                    lcFillFldIdRelation()
                                    If mcsDic_Dpl2Id.ContainsKey(tmp) Then
                                        sc1_Exp += "(" & mcsDic_Dpl2Id(tmp) & ")"
                                        xStr += sc1_Exp
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    xStr += sc1_Txt
                End If
                xStr = xStr & sc1
                col_c = New Collection
            Else
                col_c.Add(sc1)
            End If
        Next

        ' Drops the "]" and "[" added at the start, so a caller's empty string comes back empty.
        If Len(xStr) > 1 Then xStr = Mid(xStr, 2, Len(xStr) - 2)

        Text2Exp = xStr
    End Function
    ''' <summary>
    ''' Reverse of Text2Exp with the same scan: internal names become display text, and
    ''' "SumInPage(id)" becomes the display text plus "(table.field)" via mcsDic_Id2Dpl. Tokens that
    ''' match nothing come back as "[]".
    ''' </summary>
    Function ToDisplayExpression(ByVal sExp As String) As String
        Dim cnt1 As Integer
        Dim cnt As Integer
        Dim col_c As Collection
        Dim xStr As String = ""
        Dim sc1 As String, sc1_Txt As String, sc1_Id As String
        Dim tmp As String, idx As Integer
        col_c = New Collection

        '选择的内容要附加首尾的']'，'['字符
        sExp = mcsBriVFld & sExp & mcsBriI

        For cnt1 = 1 To Len(sExp)
            '检索每个字符，首尾符号是 ] 和 [
            sc1 = Mid(sExp, cnt1, 1)
            If sc1 = mcsBriVFld Or sc1 = mcsBriI Then
                sc1_Id = ""
                For cnt = 1 To col_c.Count
                    sc1_Id = sc1_Id & col_c.Item(cnt)
                Next
                If sc1 = mcsBriVFld Then
                    '碰到]
                    If mcsDic_Exp2Text.ContainsKey(sc1_Id) Then
                        sc1_Txt = mcsDic_Exp2Text(sc1_Id)(0)
                        xStr += sc1_Txt
                    Else
                        'sc1_Id可能是SumInPage(XXXX,ZZZZ)，此时需要单独处理
                        idx = InStr(sc1_Id, "(", CompareMethod.Text)
                        If idx > 1 Then
                            tmp = Microsoft.VisualBasic.Left(sc1_Id, idx - 1)
                            If tmp = "SumInPage" Then
                                sc1_Txt = mcsDic_Exp2Text(tmp)(0)
                                tmp = Mid(sc1_Id, idx + 1, Len(sc1_Id) - idx - 1)
                                ' The template's fields are loaded here only while the reverse map
                                ' is still empty.
                                If mcsDic_Id2Dpl.Count = 0 Then
                                    lcFillFldIdRelation()
                                End If
                                If mcsDic_Id2Dpl.ContainsKey(tmp) Then
                                    sc1_Txt += "(" & mcsDic_Id2Dpl(tmp) & ")"
                                    xStr += sc1_Txt
                                End If
                            End If
                        End If
                    End If
                Else
                    xStr += sc1_Id
                End If
                xStr = xStr & sc1
                col_c = New Collection
            Else
                col_c.Add(sc1)
            End If
        Next
        '除去字符串的首尾]，[
        If Len(xStr) > 1 Then xStr = Mid(xStr, 2, Len(xStr) - 2)
        ToDisplayExpression = xStr
    End Function


    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        On Error GoTo ErrH
        Me.Close()
        Exit Sub
ErrH:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Sub New()
        MyBase.New()
        InitializeComponent()
        ' Runs after InitializeComponent because lcGetBasicVb adds buttons to Toolbar1 and takes
        ' their images from ImageList1.
        lcInitCtrl()
    End Sub

    Private Sub lcInitCtrl()
        On Error GoTo ErrH
        ' Each call adds one token to both dictionaries and one toolbar button, so this call order
        ' is also the button order.
        lcGetBasicVb(mcsDic_Exp2Text, "PageNumber", DpiScaler.LocalizeText("R33128"))
        lcGetBasicVb(mcsDic_Exp2Text, "TotalPage", DpiScaler.LocalizeText("R33129"))
        lcGetBasicVb(mcsDic_Exp2Text, "PrintTime", DpiScaler.LocalizeText("R33130"))
        lcGetBasicVb(mcsDic_Exp2Text, "SumInPage", DpiScaler.LocalizeText("R33131"))
        Exit Sub
ErrH:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub
    Private Sub frmDgn_PrintExp_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This runs for OK, Cancel and the close box alike; ShowExpressionDialog hands the result
        ' back only on OK.
        mcsExp = Trim(TextExp.Text)
        ' Text2Exp may read the repository here to resolve the field names of page-sum tokens.
        mcsExpConverted = Text2Exp(mcsExp)
    End Sub

    Private Sub Form_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        On Error GoTo ErrH
        ' An empty expression starts as the PageNumber token with a space on each side, as a
        ' toolbar insert would write it.
        If String.IsNullOrEmpty(mcsExp) Then
            mcsExp = " [" + mcsDic_Exp2Text("PageNumber")(0) + "] "
        End If
        TextExp.Text = mcsExp
        TextExp.SelectionLength = 0

        TextExp.SelectionColor = SystemColors.Highlight
        Exit Sub
ErrH:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' Both dictionaries get the same array, so the display text and internal name stay paired
    ''' either way. A key already in col_Vb is skipped; a second token with equal display text would
    ''' make the second Add throw.
    ''' </summary>
    Private Sub lcGetBasicVb(ByRef col_Vb As Dictionary(Of String, String()), ByVal varBasic As String, ByVal sTxt As String)
        Dim arr(2) As String
        arr(0) = sTxt
        arr(1) = varBasic
        If Not col_Vb.ContainsKey(arr(1)) Then
            col_Vb.Add(arr(1), arr)
            mcsDic_Text2Exp.Add(arr(0), arr)
            ' The button's Name is the internal name, which Toolbar1_ButtonClick uses to find the
            ' token.
            With Me.Toolbar1.Items.Add(sTxt, ImageList1.Images(varBasic))
                .Name = varBasic
                .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            End With

        End If
    End Sub

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOk.Click
        On Error GoTo ErrH
        Me.DialogResult = DialogResult.OK
        Me.Close()
        Exit Sub
ErrH:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub
    ''' <summary>
    ''' Selects the whole token around the caret, brackets included. In "ab [xy] c" with the caret
    ''' after x, SelectionStart is 5, so "[" is found at 4 and "]" at 7, and the selection starts at
    ''' 3 with length 4.
    ''' </summary>
    Private Sub TextExpWord_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TextExp.Click
        Dim p1 As Integer, p2 As Integer
        Dim i As Integer
        On Error GoTo ErrH

        i = TextExp.SelectionStart

        ' A caret at position 0 leaves nothing before it, and InStr in iGetFirstIndx would fail
        ' with a start of 0.
        If i = 0 Then Exit Sub

        p1 = iGetFirstIndx("[")

        p2 = iGetFirstIndx("]")

        If p1 > 0 And p2 > 0 And p2 > p1 Then
            TextExp.SelectionStart = p1 - 1
            TextExp.SelectionLength = p2 - p1 + 1
        End If

        Exit Sub
ErrH:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub
    ''' <summary>
    ''' Given "[", it returns the 1-based position of the nearest "[" at or before the caret, or -1
    ''' when a "]" closes it before the caret. Given "]", it returns the nearest "]" from the caret
    ''' on, or -1 when a "[" opens another token first. 0 means none found.
    ''' </summary>
    Private Function iGetFirstIndx(ByVal sFldSign As String) As Integer
        Dim i, p1, p2 As Integer
        Dim sTxt As String
        Dim iCur As Integer
        sTxt = TextExp.Text

        iCur = TextExp.SelectionStart

        '1.如果前面有开始符[，如果它在区域外，则向前查找
        '否则，认为是无效，就向后找，在后面找不着，则无效
        If sFldSign = mcsBriI Then
            ' SelectionStart is 0-based, so as a 1-based start iCur points at the character just
            ' before the caret.
            p1 = InStrRev(sTxt, mcsBriI, iCur, CompareMethod.Text)
            p2 = InStrRev(sTxt, mcsBriVFld, iCur, CompareMethod.Text)
            If (p1 > 0) And (p2 > 0) And (p1 < p2) And (p1 < iCur) And (p2 <= iCur) Then
                i = -1
            Else
                i = p1
            End If
        ElseIf sFldSign = mcsBriVFld Then
            p1 = InStr(iCur, sTxt, mcsBriVFld, CompareMethod.Text)
            p2 = InStr(iCur, sTxt, mcsBriI, CompareMethod.Text)
            If (p1 > 0) And (p2 > 0) And (p1 > p2) And (p1 > iCur) And (p2 > iCur) Then
                i = -1
            Else
                i = p1
            End If
        Else
            i = -1

        End If

        iGetFirstIndx = i
    End Function
    ''' <summary>
    ''' Registers every field of every table of the result set, keyed as table.field. A failed load
    ''' raises the repository's own error number and text, and mcsRts stays Nothing, so a later call
    ''' tries again.
    ''' </summary>
    Private Sub lcFillFldIdRelation()
        If Not mcsRts Is Nothing Then Exit Sub
        Dim cnt As Integer, cnt1 As Integer, maxCnt As Integer
        Dim rt As ESRtTable, fld As ESRtField, fldCnt As Integer, rtName As String
        mcsRtsRepo.Connect(SessionContext.ConnState, "", "")
        mcsRts = mcsRtsRepo.GetAll(mcsRtId, True, False, False, False)
        If mcsRts Is Nothing Then
            Err.Raise(mcsRtsRepo.ErrNumber, , mcsRtsRepo.ErrDescription)
        End If
        maxCnt = mcsRts.Count - 1
        For cnt = 0 To maxCnt
            rt = mcsRts.Item(cnt)
            rtName = rt.Name
            fldCnt = rt.Fields.Count - 1
            For cnt1 = 0 To fldCnt
                fld = rt.Fields.Item(cnt1)
                lcFillFldIdRelation(rtName, fld.Name, CStr(fld.Id))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Only the first part of a comma-separated name and id is kept. An id already mapped is
    ''' skipped, so the first display name wins. A display name already mapped to another id makes
    ''' the first Add throw.
    ''' </summary>
    Private Sub lcFillFldIdRelation(ByVal rtName As String, ByVal fldName As String, ByVal fldId As String)
        Dim xFldName As String
        If InStr(fldName, ",", CompareMethod.Text) > 0 Then
            fldName = Split(fldName, ",", , CompareMethod.Text)(0)
            fldId = Split(fldId, ",", , CompareMethod.Text)(0)
        End If
        If mcsDic_Id2Dpl.ContainsKey(fldId) Then Exit Sub
        If rtName <> "" Then
            xFldName = rtName + "." + fldName
        Else
            xFldName = fldName
        End If
        mcsDic_Dpl2Id.Add(xFldName, fldId)
        mcsDic_Id2Dpl.Add(fldId, xFldName)
    End Sub
    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles Toolbar1.ItemClicked
        Dim i As Integer
        Dim sA As String, aV As String
        Dim sFldId As String, sFldName As String
        Dim Tool As ToolStripItem
        Tool = eventArgs.ClickedItem
        On Error GoTo ErrH
        ' Clicks on items whose Name is not a registered token are ignored.
        If mcsDic_Exp2Text.ContainsKey(Tool.Name) Then
            aV = mcsDic_Exp2Text(Tool.Name)(0)
        Else
            Exit Sub
        End If

        ' A page sum needs a field: the picker's name is appended in parentheses, matching the
        ' form that Text2Exp parses.
        If Tool.Name = "SumInPage" Then
            sFldId = ""
            sFldName = ""
            If ObtaTor.CMControl.ShowSelFlds(mcsRtId, "", sFldId, sFldName, True, False) Then
                aV = aV & "(" & sFldName & ")"
                ' Registered with no table name, as the picker names the field table.field. If the
                ' selection is cancelled, the plain token is inserted without parentheses.
                lcFillFldIdRelation("", sFldName, sFldId)
            End If
        End If

        '获取光标位置
        i = TextExp.SelectionStart
        sA = TextExp.Text

        ' Inserts " [text] " at the caret; with text "ab" and the caret at 1 this gives "a [text]
        ' b", and at 0 the token goes in front.
        TextExp.Text = Mid(sA, 1, i) + " " + mcsBriI + aV + mcsBriVFld + " " + Mid(sA, i + 1)
        Exit Sub
ErrH:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub
End Class
