' Converts between A1 text such as "$C$4", R1C1 text such as "R5C3" or "R[-3]C", and 1-based row
' and column numbers, and formats numbers back into A1 text. The cell parsers split at the first
' digit (A1) or the first C (R1C1). The range parsers split at the first colon, parse each side
' and order the ends. TryParseAreaAddress routes each side to TryParseR1C1Address or
' TryParseA1Address, which resolve the address against a base cell and fill a CellAddress with
' absolute numbers plus relative or absolute text. The shared limits mMaxRows and mMaxColumns
' apply to every call, so setting them affects all later parsing; Option Compare Text makes =
' comparisons ignore case, so "r" passes the "R" tests.
Option Compare Text
Imports ObtaTor

Friend Class CellAddressHelper
    ''' <summary>
    ''' Every row parser rejects rows below 1 or above this value.
    ''' </summary>
    Private Shared mMaxRows As Integer = 1048576 '官方支持的最大行数
    ''' <summary>
    ''' Column limit for the R1C1 parsers and TryParseA1Address; the value 256 also makes
    ''' ColumnToNumber refuse labels of three or more letters.
    ''' </summary>
    Private Shared mMaxColumns As Integer = 65535
    Public Shared WriteOnly Property MaxRows() As Integer
        Set(ByVal Value As Integer)
            mMaxRows = Value
        End Set
    End Property
    Public Shared WriteOnly Property MaxColumns() As Integer
        Set(ByVal Value As Integer)
            mMaxColumns = Value
        End Set
    End Property
    '-----------------------------------------------------
    '名称:获取行列号，并换成下标函数,如果单格，则行列相同。行首列尾
    'pAddress:Excel单元或区域的地址，如"$C$4"或"C4"类型
    'pHang如有4行则传入4，pLie如有3列则传入3
    '-----------------------------------------------------
    Public Shared Function TryParseCell(ByVal pAddress As String, ByRef pHang As Integer, _
                           ByRef pLie As Integer, Optional ByRef pErrMsg As String = "") As Boolean
        ' Gives pHang 4 and pLie 3 for "$C$4" or "C4"; on failure it returns False with a message
        ' in pErrMsg. The empty-address message is appended to pErrMsg, while the row failures
        ' replace it.
        Dim [cChar] As String, i As Integer, Len_pAddress As Integer
        Dim LieChar As String
        Dim hangNum As String
        Try
            Dim tAddr As String
            tAddr = Replace(pAddress, "$", "")
            Len_pAddress = Len(tAddr)
            If Len_pAddress = 0 Then
                pErrMsg += ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R31101", "单元或区域地址 @ 无效。"), pAddress)
                Return False
            End If
            LieChar = ""
            hangNum = ""
            '分开列标识与行号，因为列标识可能不止一位，所以判断是否是数字开头，是数字就以后的都是行号
            For i = 1 To Len_pAddress
                ' For "AB12" the loop collects "AB" and stops at "1" with hangNum "12"; with no
                ' digit hangNum stays empty and the row check below fails.
                [cChar] = Mid$(tAddr, i, 1)
                If IsNumeric([cChar]) Then '以后的肯定是行号
                    hangNum = Mid$(tAddr, i)
                    Exit For
                Else
                    LieChar = LieChar + [cChar]
                End If
            Next
            '判断此行是否有效行号
            pHang = 0
            ' The "." test rejects values such as "4.0" that IsNumeric accepts; pHang stays 0 on
            ' any row failure.
            If Trim(hangNum) = "" OrElse IsNumeric(hangNum) = False OrElse InStr(hangNum, ".") <> 0 Then
                pErrMsg = DpiScaler.LocalizeText("R31103", "行号错误")
                Return False
            End If
            If CInt(hangNum) < 1 Or CInt(hangNum) > mMaxRows Then
                pErrMsg = ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R31104"), "1~" + CStr(mMaxRows))
                Return False
            End If
            pHang = CInt(hangNum)
            ' Any positive column is accepted here; 0 (empty label) and -1 (error) both fail, and
            ' the generic message is used only when ColumnToNumber left none.
            pLie = ColumnToNumber(LieChar, pErrMsg)
            If pLie <= 0 Then
                If pErrMsg = "" Then pErrMsg = DpiScaler.LocalizeText("R31105")
                Return False
            End If
            Return True
        Catch ex As Exception
            pErrMsg = ex.Message
            Return False
        End Try
    End Function
    '-----------------------------------------------------
    '名称:将列标识转换为列号函数
    'pColunmStr:Excel列标识，如：A,B,C,Z,AA,AB,BB,ZZ等
    '-----------------------------------------------------
    Public Shared Function ColumnToNumber(ByVal pColunmStr As String, Optional ByRef pErrMsg As String = "") As Integer
        ' Reads the label as bijective base 26 with A=1 to Z=26: "AB" gives 1*26+2 = 28 and "ZZ"
        ' gives 26*26+26 = 702. Returns 0 for an empty label and -1 on error.
        Dim s As String, i As Integer, Len_pColumnStr As Integer
        Dim [cChar] As String
        Dim Col As Integer
        Try
            s = UCase(Replace(pColunmStr, "$", ""))
            If Trim(s) = "" Then Return 0 '列标识为空，返回0
            If IsNumeric(s) Then Return CInt(s) '如果是数字，可能会出现在列标识的位置，则直接返回
            Len_pColumnStr = Len(s)
            ' Labels longer than two letters are refused only while mMaxColumns is 256.
            If Len_pColumnStr > 2 Then
                If mMaxColumns = 256 Then
                    pErrMsg += ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R31102"), s)
                    Return -1
                End If
            End If
            Col = 0
            For i = 1 To Len_pColumnStr
                [cChar] = Mid$(s, i, 1)
                Col = Col * 26 + (AscW([cChar]) - 65 + 1)
            Next i
            Return Col
        Catch ex As Exception
            pErrMsg = ex.Message
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Inverse of ColumnToNumber for values of 1 and up, building letters from the right; a
    ''' remainder of 0 stands for Z because the numbering has no zero digit. For 52 the remainder 0
    ''' becomes 26 ("Z") and Col becomes (52-26)\26 = 1, giving "AZ"; 702 leaves Col at 26 and gives
    ''' "ZZ".
    ''' </summary>
    Public Shared Function NumberToColumn(ByVal pColumnNum As Integer) As String
        Dim Num_2Letter As Integer
        Dim s As String = ""
        s = ""
        '传入的是列编号，需要转换为ABC这种列标识
        Dim Col As Integer
        Dim gNum_A As Integer = 65
        Num_2Letter = pColumnNum
        Col = Num_2Letter
        Do While Col > 26
            Dim mKey As Integer
            mKey = Col Mod 26
            If mKey = 0 Then mKey = 26
            Col = (Col - mKey) \ 26
            s = ChrW(gNum_A + mKey - 1) + s
        Loop
        s = ChrW(gNum_A + Col - 1) + s
        Return s
    End Function
    ''' <summary>
    ''' (4, 3) gives "C4", with no dollar signs.
    ''' </summary>
    Public Shared Function FormatCell(ByVal pRown As Integer, ByVal pColN As Integer) As String
        FormatCell = NumberToColumn(pColN) + CStr(pRown)
    End Function
    ''' <summary>
    ''' Without a colon both ends are the same cell. Rows and columns are ordered separately, so
    ''' "C4:A1" and "A4:C1" both give rows 1..4 and columns 1..3; the first failing side's message
    ''' stays in pErrMsg.
    ''' </summary>
    Public Shared Function TryParseRange(ByVal pAddress As String, _
                          ByRef pHang As Integer, ByRef pLie As Integer, _
                          ByRef pHang_End As Integer, ByRef pLie_End As Integer, _
                          Optional ByRef pErrMsg As String = "") As Boolean
        Dim t As Integer, cAddress1 As String, cAddress2 As String
        Try
            t = InStr(pAddress, ":")
            If t = 0 Then
                cAddress1 = pAddress
                cAddress2 = pAddress
            Else
                cAddress1 = Mid(pAddress, 1, t - 1)
                cAddress2 = Mid(pAddress, t + 1)
            End If
            If TryParseCell(cAddress1, pHang, pLie, pErrMsg) = False Then Return False
            If TryParseCell(cAddress2, pHang_End, pLie_End, pErrMsg) = False Then Return False
            If pHang > pHang_End Then
                t = pHang : pHang = pHang_End : pHang_End = t
            End If
            If pLie > pLie_End Then
                t = pLie : pLie = pLie_End : pLie_End = t
            End If
            Return True
        Catch ex As Exception
            pErrMsg = ex.Message
            Return False
        End Try
    End Function
    '判断单元格或列的排序前后，如判断是否A1:A2 在  A1:A10或B2:IJ19999之间
    Public Shared Function IsWithinRange(ByVal pPailie As String, ByVal pTarget As String, _
                          Optional ByRef pErrMsg As String = "") As Boolean
        ' Parses both addresses into ordered rectangles and returns True when they share at least
        ' one cell, not only when one contains the other. A parse failure also returns False, told
        ' apart only by pErrMsg.
        Dim chk As Boolean = False
        Dim hang1 As Integer, lie1 As Integer, hang2 As Integer, lie2 As Integer
        Dim cAddress1 As String, cAddress2 As String
        Dim hang3 As Integer, lie3 As Integer
        Dim hang4 As Integer, lie4 As Integer
        Dim i As Integer

        Dim tAddress As String
        tAddress = pPailie
        '----------------------------------------
        i = InStr(tAddress, ":")
        If i = 0 Then
            cAddress1 = tAddress
            cAddress2 = tAddress
        Else
            cAddress1 = Mid(tAddress, 1, i - 1)
            cAddress2 = Mid(tAddress, i + 1)
        End If
        '单元格地址转化为Integer类型,注意通过Address获取那个值是小于另个值的,介于的排序法
        If Not TryParseCell(cAddress1, hang1, lie1, pErrMsg) Then Return False
        If Not TryParseCell(cAddress2, hang2, lie2, pErrMsg) Then Return False
        '-----------------
        If hang1 > hang2 Then
            i = hang1 : hang1 = hang2 : hang2 = i
        End If
        If lie1 > lie2 Then
            i = lie1 : lie1 = lie2 : lie2 = i
        End If
        'pTarget同处理---------------
        tAddress = pTarget
        i = InStr(tAddress, ":")
        If i = 0 Then
            cAddress1 = tAddress
            cAddress2 = tAddress
        Else
            cAddress1 = Mid(tAddress, 1, i - 1)
            cAddress2 = Mid(tAddress, i + 1)
        End If
        If Not TryParseCell(cAddress1, hang3, lie3, pErrMsg) Then Return False
        If Not TryParseCell(cAddress2, hang4, lie4, pErrMsg) Then Return False
        If hang3 > hang4 Then
            i = hang3 : hang3 = hang4 : hang4 = i
        End If
        If lie3 > lie4 Then
            i = lie3 : lie3 = lie4 : lie4 = i
        End If
        '--------额外的判断---------
        If hang4 >= hang1 And hang3 <= hang2 And lie4 >= lie1 And lie3 <= lie2 Then
            chk = True
        Else
            chk = False
        End If
        Return chk
    End Function
    ''' <summary>
    ''' Only absolute R1C1 is accepted: both numbers must be whole and lie within 1..mMaxRows and
    ''' 1..mMaxColumns. For "R5C3", cLie holds "R5" and cHang holds "C3", giving pHang 5 and pLie 3.
    ''' Relative forms such as "R[1]C" return False; ordinary rejections leave pErrMsg untouched,
    ''' and only an exception writes it.
    ''' </summary>
    Public Shared Function TryParseR1C1Cell(ByVal pAddress As String, _
                          ByRef pHang As Integer, ByRef pLie As Integer, _
                          Optional ByRef pErrMsg As String = "") As Boolean
        Dim cHang As String, i As Integer
        Dim cLie As String
        Try
            pAddress = Trim(pAddress)
            If pAddress = "" Then Return False
            cLie = ""
            cHang = ""
            If UCase(Left(pAddress, 1)) <> "R" Then Return False
            i = InStr(pAddress, "C")
            If i = 0 Then
                Return False
            End If
            cLie = Left$(pAddress, i - 1)
            cHang = Mid$(pAddress, i)
            Dim tHang As String = Mid$(cLie, 2) '行字符串,不含R
            Dim tLie As String = Mid$(cHang, 2) '列字符串,不含C
            If IsNumeric(tHang) = False Then Return False
            If InStr(tHang, ".") <> 0 Then Return False
            If CInt(tHang) < 1 Or CInt(tHang) > mMaxRows Then Return False
            If IsNumeric(tLie) = False Then Return False
            If InStr(tLie, ".") <> 0 Then Return False
            If CInt(tLie) < 1 Or CInt(tLie) > mMaxColumns Then Return False
            '----------------------
            pHang = CInt(tHang)
            pLie = CInt(tLie)
            Return True
        Catch ex As Exception
            pErrMsg = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same splitting and per-axis ordering as TryParseRange, with TryParseR1C1Cell on each side,
    ''' so "R9C1:R2C4" gives rows 2..9 and columns 1..4.
    ''' </summary>
    Public Shared Function TryParseR1C1Range(ByVal pAddress As String, _
                          ByRef pHang As Integer, ByRef pLie As Integer, _
                          ByRef pHang_End As Integer, ByRef pLie_End As Integer, _
                          Optional ByRef pErrMsg As String = "") As Boolean
        Dim t As Integer, cAddress1 As String, cAddress2 As String
        Try
            t = InStr(pAddress, ":")
            If t = 0 Then
                cAddress1 = pAddress
                cAddress2 = pAddress
            Else
                cAddress1 = Mid(pAddress, 1, t - 1)
                cAddress2 = Mid(pAddress, t + 1)
            End If
            If TryParseR1C1Cell(cAddress1, pHang, pLie, pErrMsg) = False Then Return False
            If TryParseR1C1Cell(cAddress2, pHang_End, pLie_End, pErrMsg) = False Then Return False
            If pHang > pHang_End Then
                t = pHang : pHang = pHang_End : pHang_End = t
            End If
            If pLie > pLie_End Then
                t = pLie : pLie = pLie_End : pLie_End = t
            End If
            Return True
        Catch ex As Exception
            pErrMsg = ex.Message
            Return False
        End Try
    End Function
    '将R0C[-3]或[-3]等需要转换的添加pHang,pLie的值后返回
    '行列号等于  R1C-1,或 R1C1等形式才加减原先行列号
    Public Shared Function TryParseR1C1Part(ByRef pX As String, ByRef pHang As Integer, _
                         ByVal Num_Most As Integer) As Boolean
        ' Resolves one coordinate against the base in pHang and rewrites pX into the text form
        ' that TryParseA1Address also writes. An empty part means no change and becomes "0". "[n]"
        ' is an offset: with pHang 10, "[-3]" gives pX "-3" and pHang 7, "[2]" gives "+2" and 12,
        ' and "[0]" stays "0". A bare number is absolute, must lie in 1..Num_Most, and replaces
        ' pHang.
        If Trim(pX) = "" Then
            pX = CStr(0)
        ElseIf Left(pX, 1) = "[" And Right(pX, 1) = "]" Then
            pX = Mid(pX, 2, Len(pX) - 2)
            If IsNumeric(pX) = False Then Return False
            pHang = pX + pHang
            If pX > 0 Then pX = "+" + pX
        Else
            '3种类型：直接的数字 3，绝对数字  $C$3，绝对但没$  C3，目标 -3 或+3，需要
            If IsNumeric(pX) = False Then Return False '注意，如果是绝对地址的话，IsNumeric也是False
            If InStr(pX, ".") <> 0 Then Return False '小数的话肯定不是行和列
            If CInt(pX) < 1 Or CInt(pX) > Num_Most Then Return False
            pHang = CInt(pX)
        End If
        Return True
    End Function
    ''' <summary>
    ''' The text before the colon fills pRet and the text after it fills pRet_End, each routed by
    ''' its first letter: R goes to TryParseR1C1Address, anything else to TryParseA1Address.
    ''' pHangEnd and pLieEnd are passed as A1 offsets for the first side only.
    ''' </summary>
    Public Shared Function TryParseAreaAddress(ByVal pAddress As String, ByVal pHang As Integer, _
                          ByVal pLie As Integer, ByRef pRet As CellAddress, _
                          ByRef pRet_End As CellAddress, _
                          Optional ByRef pErrMsg As String = "", Optional ByVal pHangEnd As Integer = 0, Optional ByVal pLieEnd As Integer = 0) As Boolean
        Try
            TryParseAreaAddress = False
            ' Both results start blank and zero, so without a colon pRet_End keeps Row and Column
            ' 0.
            pRet.RowText = "" : pRet.ColumnText = "" : pRet.Row = 0 : pRet.Column = 0
            pRet_End = pRet
            Dim i As Integer = InStr(pAddress, ":")
            Dim cAddress1 As String, cAddress2 As String
            If i = 0 Then
                cAddress2 = pAddress
                cAddress1 = ""
            Else
                ' cAddress2 takes the part before the colon and cAddress1 the part after it.
                cAddress2 = Mid(pAddress, 1, i - 1)
                cAddress1 = Mid(pAddress, i + 1)
            End If
            If cAddress2 <> "" Then
                If Left(cAddress2, 1) = "R" Then
                    If Not TryParseR1C1Address(cAddress2, pHang, pLie, pRet, pErrMsg) Then Return False
                Else
                    If Not TryParseA1Address(cAddress2, pHang, pLie, pRet, pErrMsg, pHangEnd, pLieEnd) Then Return False
                End If
            End If
            '----------------------
            If cAddress1 <> "" Then
                If Left(cAddress1, 1) = "R" Then
                    If Not TryParseR1C1Address(cAddress1, pHang, pLie, pRet_End, pErrMsg) Then Return False
                Else
                    If Not TryParseA1Address(cAddress1, pHang, pLie, pRet_End, pErrMsg, 0, 0) Then Return False
                End If
            End If
            '当行列颠倒时,互相的换掉,保存行列号小在pRet中
            If (pRet_End.Row < pRet.Row And pRet_End.Row > 0) _
                    Or (pRet_End.Column < pRet.Column And pRet_End.Column > 0) Then
                Dim tmp As CellAddress
                tmp = pRet
                pRet = pRet_End
                pRet_End = tmp
            End If
            TryParseAreaAddress = True
        Catch ex As Exception
            pErrMsg = ex.Message
            Return False
        End Try
    End Function
    '-----------------------------------------------------
    '函数名称:将R1C1格式字符串转换为行列号
    Public Shared Function TryParseR1C1Address(ByVal pAddress As String, _
                           ByVal pHang As Integer, ByVal pLie As Integer, _
                           ByRef pRet As CellAddress, _
                           Optional ByRef pErrMsg As String = "") As Boolean
        ' Splits at the first C like TryParseR1C1Cell, but TryParseR1C1Part also allows empty and
        ' bracketed parts; pHang and pLie are local copies moved to the resolved values. With base
        ' 10 and 4, "R[-3]C" gives Row 7, Column 4, RowText "-3" and ColumnText "0".
        Dim cHang As String, i As Integer
        Dim cLie As String
        Try
            pAddress = Trim(pAddress)
            If pAddress = "" Then Return False
            cLie = ""
            cHang = ""
            If UCase(Left(pAddress, 1)) <> "R" Then Return False
            i = InStr(pAddress, "C")
            If i = 0 Then Return False
            cLie = Left$(pAddress, i - 1)
            cHang = Mid$(pAddress, i)
            Dim tHang As String = Mid$(cLie, 2), tLie As String = Mid$(cHang, 2)
            If TryParseR1C1Part(tHang, pHang, mMaxRows) = False Then Return False
            If TryParseR1C1Part(tLie, pLie, mMaxColumns) = False Then Return False
            pRet.RowText = tHang : pRet.ColumnText = tLie : pRet.Row = pHang : pRet.Column = pLie
            Return True
        Catch ex As Exception
            pErrMsg = ex.Message
            Return False
        End Try
    End Function
    '将A1格式地址转换为行列号,并按当前行列号求出相对的行列字符串
    Public Shared Function TryParseA1Address(ByVal pAddress As String, _
                           ByVal pHang As Integer, ByVal pLie As Integer, _
                           ByRef pRet As CellAddress, _
                           Optional ByRef pErrMsg As String = "", Optional ByVal pHangOffset As Integer = 0, Optional ByVal pLieOffset As Integer = 0) As Boolean
        ' Absolute parts keep their number as text, and relative ones become "0", "+n" or "-n"
        ' against the base cell. With base row 10 and column 4, "B$12" gives Row 12, Column 2,
        ' RowText "12" and ColumnText "-2". Rejections return False, writing pErrMsg only through
        ' ColumnToNumber or an exception.
        Dim bAbsLie As Boolean, bAbsHang As Boolean
        Dim nLie As Integer
        Dim [cChar] As String
        Dim i As Integer, Len_pAddress As Integer, nHang As Integer
        Dim tAddr As String, LieChar As String, hangNum As String
        Try
            tAddr = pAddress
            bAbsHang = False
            bAbsLie = False
            ' A leading $ marks the column; any $ after it marks the row, and then every $ is
            ' removed from the original text. So "$C4" is column-absolute only and "C$4" is
            ' row-absolute only.
            If Left(tAddr, 1) = "$" Then '列是绝对地址
                bAbsLie = True
                tAddr = Mid(tAddr, 2)
            End If
            If InStr(tAddr, "$") > 0 Then '行是绝对地址
                bAbsHang = True
                tAddr = Replace(pAddress, "$", "")
            End If
            Len_pAddress = Len(tAddr)
            If Len_pAddress = 0 Then Return False
            LieChar = ""
            hangNum = ""
            For i = 1 To Len_pAddress
                [cChar] = Mid$(tAddr, i, 1)
                If IsNumeric([cChar]) Then '以后的肯定是行号
                    hangNum = Mid$(tAddr, i)
                    Exit For
                Else
                    LieChar = LieChar + [cChar]
                End If
            Next
            nHang = 0
            If Trim(hangNum) = "" Then Return False
            If IsNumeric(hangNum) = False Then Return False
            If InStr(hangNum, ".") <> 0 Then Return False
            If CInt(hangNum) < 1 Or CInt(hangNum) > mMaxRows Then Return False
            nHang = CInt(hangNum)
            If nHang > mMaxRows Then Return False
            nLie = ColumnToNumber(LieChar, pErrMsg)
            If nLie <= 0 Or nLie > mMaxColumns Then Return False
            ' Offsets move only relative parts and only if the result stays at 1 or more, so row 3
            ' with offset -5 stays 3; the texts below compare the shifted values.
            If Not bAbsLie And Not (pLieOffset = 0) And nLie + pLieOffset > 0 Then
                nLie = nLie + pLieOffset
            End If
            If Not bAbsHang And Not (pHangOffset = 0) And nHang + pHangOffset > 0 Then
                nHang = nHang + pHangOffset
            End If
            If bAbsHang Then
                pRet.RowText = CStr(nHang)
            ElseIf nHang = pHang Then
                pRet.RowText = "0"
            ElseIf nHang < pHang Then
                pRet.RowText = "-" + CStr(pHang - nHang)
            ElseIf nHang > pHang Then
                pRet.RowText = "+" + CStr(nHang - pHang)
            End If
            If bAbsLie Then
                pRet.ColumnText = CStr(nLie)
            ElseIf nLie = pLie Then
                pRet.ColumnText = "0"
            ElseIf nLie < pLie Then
                pRet.ColumnText = "-" + CStr(pLie - nLie)
            ElseIf nLie > pLie Then
                pRet.ColumnText = "+" + CStr(nLie - pLie)
            End If
            pRet.Row = nHang
            pRet.Column = nLie
            Return True
        Catch ex As Exception
            pErrMsg = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' And binds tighter than Or, so one cell is returned when both ends equal the start or either
    ''' end is 0: (4, 3) gives "C4" and (1, 1, 4, 3) gives "A1:C4". The ends are not reordered.
    ''' </summary>
    Public Shared Function FormatRange(ByVal pHang As Integer, ByVal pLie As Integer, _
                             Optional ByVal pHang_End As Integer = 0, Optional ByVal pLie_End As Integer = 0) As String
        If pHang = pHang_End And pLie = pLie_End Or pHang_End = 0 Or pLie_End = 0 Then
            Return FormatCell(pHang, pLie)
        Else
            Return FormatCell(pHang, pLie) + ":" + FormatCell(pHang_End, pLie_End)
        End If
    End Function
    Public Shared Function FormatAbsoluteCell(ByVal pHang As Integer, ByVal pLie As Integer) As String
        Return "$" + NumberToColumn(pLie) + "$" + CStr(pHang)
    End Function
    ''' <summary>
    ''' Always joins two absolute cells with a colon, with no single-cell fallback as in
    ''' FormatRange.
    ''' </summary>
    Public Shared Function FormatAbsoluteRange(ByVal pHang As Integer, ByVal pLie As Integer, _
                              Optional ByVal pHang_End As Integer = 0, Optional ByVal pLie_End As Integer = 0) As String
        Return FormatAbsoluteCell(pHang, pLie) + ":" + FormatAbsoluteCell(pHang_End, pLie_End)
    End Function
    '存放R1C1的解析值的结构
    Public Structure CellAddress
        ''' <summary>
        ''' Row and Column are resolved absolute numbers; RowText and ColumnText hold "0" or a
        ''' signed offset for relative parts and the plain number for absolute ones.
        ''' </summary>
        Public Row As Integer   'R后的数字
        Public Column As Integer  'c后的数字
        Public RowText As String     'R后的字符串
        Public ColumnText As String
    End Structure
End Class
