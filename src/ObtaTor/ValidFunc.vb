' Checks text supplied by the user before it is used. Valid_ObjName accepts or rejects an object
' name, returns a localized message through its ByRef argument, and calls HitPreservedWord to test
' the name against the shared reserved-word table. EmailValid and WebUrlValid make only shallow
' punctuation checks, and ClearSpecChar strips surrounding spaces and line breaks. Option Compare
' Text makes the string equality tests case-insensitive, and every member is Shared, so no
' instance state is kept.
Option Compare Text

Namespace ObtaTor
Public Class ValidFunc
    ''' <summary>
    ''' Valid_ObjName fails on any name character found in this string, which includes ASCII
    ''' punctuation, full-width punctuation, an ASCII space and an ideographic space; the underscore
    ''' is not in it.
    ''' </summary>
    Public Const cstInValidChar As String = "~!@#$%^&*()+|\=-`:'<>?;[]/.,{}：！，。（）？""《》"" 　"


    ''' <summary>
    ''' Holds 26 entries, indices 0 to 25 (the SQL reserved words starting with A to Z), which
    ''' HitPreservedWord walks; each entry holds words wrapped in slashes, such as /WORD/.
    ''' </summary>
    Public Shared g_arrPreservedWord() As String = {"/ADD/ALL/ALTER/ANALYZE/AND/AS/ASC/", "/BEFORE/BETWEEN/BIGINT/BINARY/BLOB/BOTH/BY/", "/CALL/CASCADE/CASE/CHANGE/CHAR/CHARACTER/CHECK/COLLATE/COLUMN/CONSTRAINT/CONVERT/CREATE/CROSS/CURRENT_DATE/CURRENT_TIME/CURRENT_TIMESTAMP/CURRENT_USER/CURSOR/", "/DATABASE/DECIMAL/DECLARE/DEFAULT/DELETE/DESC/DESCRIBE/DISTINCT/DIV/DOUBLE/DROP/", "/EACH/ELSE/ELSEIF/EXISTS/EXIT/EXPLAIN/", "/FALSE/FETCH/FLOAT/FOR/FORCE/FOREIGN/FROM/FULLTEXT/", "/GRANT/GROUP/", "/HAVING/", "/IF/IGNORE/IN/INDEX/INNER/INSERT/INT/INTEGER/INTERVAL/INTO/IS/", "/JOIN/", "/KEY/KEYS/KILL/", "/LEADING/LEAVE/LEFT/LIKE/LIMIT/LINES/LOAD/LOCK/LONG/LOOP/", "/MATCH/MOD/", "/NATURAL/NOT/NULL/NUMERIC/", "/ON/OPTION/OR/ORDER/OUT/OUTER/", "/PRECISION/PRIMARY/PROCEDURE/", "", "/RANGE/READ/REAL/REFERENCES/REGEXP/RENAME/REPEAT/REPLACE/RESTRICT/RETURN/REVOKE/RIGHT/", "/SCHEMA/SELECT/SET/SHOW/SMALLINT/SQL/", "/TABLE/THEN/TINYINT/TO/TRAILING/TRIGGER/TRUE/", "/UNION/UNIQUE/UNLOCK/UNSIGNED/UPDATE/USE/USING/", "/VALUES/VARBINARY/VARCHAR/", "/WHEN/WHERE/WHILE/WITH/WRITE/", "/XOR/", "/YEAR_MONTH/", "/ZEROFILL/"}


    ''' <summary>
    ''' 验证名称合法性
    ''' </summary>
    ''' <param name="name"></param>
    ''' <param name="errDesc"></param>
    ''' <returns></returns>
    Public Shared Function Valid_ObjName(ByVal name As String, ByRef errDesc As String) As Boolean
        Dim l_strChar As String, l_lngCharCode As Integer
        Dim l_lngQty As Integer, i As Integer, l_lngLen As Integer

        ' The result stays False on every early exit, and errDesc is assigned only on failure, so
        ' callers should read it only when False is returned.
        Valid_ObjName = False

        l_lngQty = Len(name)

        l_lngLen = 0

        ' An empty name skips the loop, has a length of 0 and matches no reserved word, so it is
        ' accepted.
        For i = 1 To l_lngQty

            l_strChar = Mid(name, i, 1)

            ' 判断是否是特殊字符
            If InStr(1, cstInValidChar, l_strChar, vbTextCompare) > 0 Then
                errDesc = ErrorControl.GetErrMsg(DpiScaler.LocalizeText(CStr(52)), name, l_strChar)
                Exit Function
            End If

            ' 判断是否是第一个和最后一个字符进行判断，第一个不能是数字和下划线，最后一个不能是下划线
            l_lngCharCode = AscW(Mid(name, i, 1))

            ' Code 95 is the underscore and 48 to 57 are the digits, so "1abc" or "_abc" fails
            ' here. A one-character "_" is caught by this branch before the last-character test is
            ' reached.
            If i = 1 AndAlso (l_lngCharCode = 95 Or (l_lngCharCode >= 48 And l_lngCharCode <= 57)) Then
                errDesc = ErrorControl.GetErrMsg(DpiScaler.LocalizeText(CStr(53)), name)
                Exit Function
            ElseIf i = l_lngQty And l_lngCharCode = 95 Then
                errDesc = ErrorControl.GetErrMsg(DpiScaler.LocalizeText(CStr(54)), name)
                Exit Function
            End If

            ' Characters above code 255 count double, so "订单A" counts 2+2+1 = 5, and that total is
            ' compared with 256 after the loop.
            If AscW(l_strChar) > 255 Or AscW(l_strChar) < 0 Then ' 计算字符的个数，汉字算两个

                l_lngLen = l_lngLen + 2

            Else

                l_lngLen = l_lngLen + 1

            End If

        Next i

        ' Length is checked before reserved words, so an overlong name reports only the length
        ' message.
        If l_lngLen > 256 Then
            errDesc = ErrorControl.GetErrMsg(DpiScaler.LocalizeText(CStr(51)), name)
        ElseIf HitPreservedWord(name) Then
            errDesc = ErrorControl.GetErrMsg(DpiScaler.LocalizeText(CStr(55)), name)
        Else
            Valid_ObjName = True
        End If
    End Function


    '============================================================
    ' 功能描述 : 是否含有系统保留字
    '
    ' 参数说明 : str -待验证的字符串
    '============================================================
    Private Shared Function HitPreservedWord(ByVal str As String) As Boolean
        Dim i As Integer, bHit As Boolean

        bHit = False

        For i = 0 To 25

            ' The trimmed, upper-cased name is wrapped in slashes, so it matches only when the
            ' whole name equals one word. " select " becomes "/SELECT/" and hits, while "SEL"
            ' becomes "/SEL/" and hits nothing.
            If InStr(1, UCase(g_arrPreservedWord(i)), "/" & UCase(Trim(str)) & "/", vbTextCompare) > 0 Then

                bHit = True

                Exit For

            End If

        Next i

        HitPreservedWord = bHit

    End Function

    ''' <summary>
    ''' 验证邮件格式
    ''' </summary>
    ''' <param name="sEmail"></param>
    ''' <returns></returns>
    Public Shared Function EmailValid(ByVal sEmail As String) As Boolean

        ' Only presence and the end characters are tested, not order, so "a.b@c" passes while
        ' "a@b." and "@a.b" fail.
        If InStr(sEmail, "@", vbTextCompare) = 0 Or InStr(sEmail, ".", vbTextCompare) = 0 Or Left(sEmail, 1) = "@" Or Right(sEmail, 1) = "@" Or Right(sEmail, 1) = "." Then
            EmailValid = False
        Else
            EmailValid = True
        End If

    End Function

    ''' <summary>
    ''' 验证Web地址合法性
    ''' </summary>
    ''' <param name="webUrl"></param>
    ''' <returns></returns>
    Public Shared Function WebUrlValid(ByVal webUrl As String) As Boolean

        ' A dot must appear and may not be at either end, so "a.b" passes and "localhost" fails;
        ' no other character is checked.
        If InStr(webUrl, ".", vbTextCompare) = 0 Or Left(webUrl, 1) = "." Or Right(webUrl, 1) = "." Then
            WebUrlValid = False
        Else
            WebUrlValid = True
        End If

    End Function
    ''' <summary>
    ''' 清除无效字符
    ''' </summary>
    ''' <param name="s"></param>
    ''' <returns></returns>
    Public Shared Function ClearSpecChar(ByVal s As String) As String

        ' Trim runs first and removes only leading and trailing spaces; the following replacements
        ' remove line breaks anywhere in the string, which joins the lines.
        s = Trim(s)

        s = Replace(s, vbLf, "", 1, -1, vbTextCompare) ' 单独换行符

        s = Replace(s, vbCr, "", 1, -1, vbTextCompare) ' 单独回车符

        s = Replace(s, vbCrLf, "", 1, -1, vbTextCompare) ' 回车换行符

        ClearSpecChar = s

    End Function

End Class
End Namespace
