' Collects dialog-side helpers used by forms: copying a formula rule under a new name, drawing
' text coloured from an XML description into a RichTextBox, moving task choices between a grid and
' comma-separated lists, opening the expression editor, raising windows through Win32 calls,
' filling menus and combos, validating names, and showing a waiting message from a second thread.
' Option Compare Text makes every =, <>, InStr and Replace comparison below case-insensitive,
' which affects name checks and text searches. The waiting-form helpers share the frmWaiting
' field: ShowWaiting writes it through the worker thread, and SetWaitingMsg and EndWaiting read it
' from the calling thread.
Option Compare Text
Imports System.Windows.Forms
Imports CLDBCommon
Imports ObtaTor

Friend Module RuleFormulaHelper
    '提示输入新建的公式名称
    Public Sub CopyRule(ByRef frm As System.Windows.Forms.Form, ByRef rule As CLDBCommon.cRuleQry, ByVal currentName As String)
        ' Asks for a new name, then adds a copy of the rule through the repository. The rule
        ' object itself is renamed and has its RuleId emptied in place. The form is closed with OK
        ' only after a successful Add. Every other outcome returns with the form still open.
        Dim suffix As String
        ' The default name gets "_1" only when currentName matches the rule's own name, ignoring
        ' case; for example, "Tax" with rule "Tax" proposes "Tax_1".
        suffix = CStr(IIf(currentName = rule.RuleName, "_1", ""))
        Dim promptKey As String
        promptKey = "R40102"
        Dim titleKey As String
        titleKey = "R14"
        Dim S1 As String
        S1 = DpiScaler.LocalizeText(promptKey, "输入新公式的名称：")
        Dim S2 As String
        S2 = DpiScaler.LocalizeText(titleKey)
        Dim SDEFAULT As String
        SDEFAULT = currentName & suffix
        Dim BTAB As String
        BTAB = ""
        Dim BREDO As Boolean
        BREDO = False
        Dim BASTABLE As Boolean
        BASTABLE = False
        Dim btr As Boolean
        btr = False
        Dim T_Nm As String
        T_Nm = SelectionDialogs.InputText(S1, S2, SDEFAULT, BTAB, BREDO, BASTABLE, btr)
        If Len(T_Nm) = 0 Then Exit Sub
        ' A name that differs from the current one only in letter case counts as unchanged and
        ' aborts the copy.
        If T_Nm = rule.RuleName Then Exit Sub
        If rule.Op = "" Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R39933")) : Exit Sub
        End If
        ' The id is emptied before the uniqueness check and Add, so the copy does not carry the
        ' source rule's id.
        rule.RuleId = ""
        Dim RuleNa As String
        RuleNa = rule.RuleName
        rule.RuleName = T_Nm
        Dim rep1 As cRuleQryRepo
        rep1 = New cRuleQryRepo
        rep1.Connect(SessionContext.ConnState, "", "")
        Dim msg As String
        msg = ""
        ' On a duplicate the old name is put back, but RuleId stays empty. After a failed Add,
        ' neither the name nor the id is restored.
        If rep1.CheckUnique(rule, msg) = False Then
            ErrorControl.EchoMsg(msg)
            rule.RuleName = RuleNa
            Exit Sub
        End If
        If rep1.Add(rule, Nothing, "", "") = False Then
            ErrorControl.EchoError(rep1.ErrNumber, rep1.ErrDescription, frm.Text, True, 0)
            Exit Sub
        End If
        ' This is the only path that sets OK and closes frm, so the caller can treat OK as "copy
        ' stored".
        frm.DialogResult = DialogResult.OK
        frm.Close()
    End Sub

    ''' <summary>
    ''' Expects a root element whose "txt" attribute holds the whole text, with optional child
    ''' elements carrying "txt", "r", "g" and "b". Each child's text is found in the whole text and
    ''' painted in that colour. Input that fails as XML is tried as RTF instead, and an
    ''' ArgumentException falls back to showing the raw string.
    ''' </summary>
    Public Sub RenderRichText(ByRef rtb As System.Windows.Forms.RichTextBox, ByVal xmlText As String)
        Dim doc As Xml.XmlDocument
        doc = New Xml.XmlDocument
        Dim pos As Integer
        Dim length As Integer
        Dim diff As Integer
        Dim offset As Integer

        Try
            If Len(xmlText) = 0 Then
                rtb.Rtf = ""
                Exit Sub
            End If
            ' The encoded CR LF becomes a real line break and is then reduced to LF alone, so
            ' character positions in the string line up with RichTextBox.Text, which stores line
            ' ends as a single LF.
            xmlText = Replace(xmlText, "&#xD;&#xA;", vbCrLf)
            xmlText = Replace(xmlText, vbCrLf, vbLf)
            Dim root As System.Xml.XmlElement
            doc.LoadXml(xmlText)
            root = doc.DocumentElement
            ' With no children, "txt" is treated as RTF, and as plain text if the control rejects
            ' it.
            If root.ChildNodes.Count = 0 Then
                Try
                    rtb.Rtf = root.GetAttribute("txt")
                Catch ex As Exception
                    rtb.Text = root.GetAttribute("txt")
                End Try
                doc = Nothing
                Exit Sub
            End If

            ' Selections are computed against the text as the control actually holds it after
            ' assignment, not against the attribute string.
            rtb.Text = root.GetAttribute("txt")
            Dim plainText As String
            plainText = rtb.Text
            Dim node As Xml.XmlElement
            For Each node In root.ChildNodes
                ' InStr returns the 1-based position of the first case-insensitive match, or 0
                ' when absent. A fragment that occurs twice therefore always colours its first
                ' occurrence.
                pos = InStr(plainText, node.GetAttribute("txt"))
                length = Len(node.GetAttribute("txt"))
                If pos Then
                    ' Converts to a 0-based start and subtracts the correction built up by earlier
                    ' fragments.
                    rtb.Select(pos - 1 - offset, length)
                    diff = 0
                    ' When the control returns a different length, the gap is applied twice over.
                    ' For example, asking for 4 and getting 6 gives diff 2, so the selection is
                    ' set to 2 and offset grows by 1.
                    If rtb.SelectionLength <> length Then
                        diff = rtb.SelectionLength - length
                        rtb.SelectionLength = length - diff
                        ' diff / 2 is a Double and is rounded banker-style into the Integer, so a
                        ' diff of 1 adds 0 and a diff of 3 adds 2.
                        offset += diff / 2
                    End If
                    ' The attribute strings are converted implicitly to Integer. A non-numeric
                    ' value reaches the general handler, and a value outside 0 to 255 raises
                    ' ArgumentException, which replaces the whole display with the raw input.
                    rtb.SelectionColor = Color.FromArgb(node.GetAttribute("r"), node.GetAttribute("g"), node.GetAttribute("b"))
                    ' After an over-long selection, the range from the current start to the end is
                    ' reset to the control's base font.
                    If diff > 0 Then
                        rtb.SelectionLength = Len(plainText)
                        rtb.SelectionFont = rtb.Font
                    End If
                    ' The selection is collapsed so the next fragment and any user typing start
                    ' unformatted.
                    rtb.SelectionLength = 0
                End If
            Next
        Catch ex As System.Xml.XmlException
            ' The text is not well-formed XML, so it is tried as RTF (already with its line breaks
            ' rewritten). If that also fails, the control keeps its previous content.
            Try
                rtb.Rtf = xmlText
            Catch
            End Try
        Catch ex As ArgumentException
            ' Reached for rejected RTF or an out-of-range colour component; the unparsed string is
            ' shown as plain text.
            rtb.Text = xmlText
        Catch ex As System.Exception
            ErrorControl.EchoError(-1, ex.Message, "", True, 0)
        Finally
            doc = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Walks every row and joins column 2 of checked rows into the returned list and column 1 into
    ''' taskNames, both in row order and comma-separated. For example, checked rows holding ids 5
    ''' and 9 give "5,9". The warning is written only when nothing is checked; otherwise it keeps
    ''' the caller's value.
    ''' </summary>
    Public Function GetCheckedTasks(ByRef grid As ControlLibrary.MyGrid, ByRef taskNames As String, ByRef warning As String) As String
        Dim result As String

        taskNames = ""
        Dim taskIds As String
        taskIds = ""
        Dim i As Integer
        For i = 0 To grid.RowCount - 1
            If grid.Checked(i) = True Then
                If Len(taskIds) > 0 Then
                    taskIds = taskIds & ","
                    taskNames = taskNames & ","
                End If
                taskIds = taskIds & grid.Text(i, 2)
                taskNames = taskNames & grid.Text(i, 1)
            End If
        Next
        If Len(taskIds) = 0 Then warning = DpiScaler.LocalizeText("R40101", "没选择过允许公式执行的任务，此公式将不会被执行，要继续保存吗？")
        result = taskIds
        Return result
    End Function

    ''' <summary>
    ''' Builds a two-column grid with one row per task. Tasks listed in selectedTasks are placed
    ''' first, checked and in list order, and the remaining tasks follow. The second column has zero
    ''' width, so it holds the id without showing it.
    ''' </summary>
    Public Sub FillTaskGrid(ByVal selectedTasks As String, ByRef tasks As CLDBCommon.cWfTasks, ByRef grid As ControlLibrary.MyGrid)
        '初始化允许公式执行的任务网格
        grid.ClearCols()
        grid.AddCol(DpiScaler.LocalizeText("R40100", "任务名称"), grid.Width - 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EArrowEdit, ControlLibrary.MyGrid.CESEnum_GridColDataType.EStrType, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        grid.AddCol("", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EArrowEdit, ControlLibrary.MyGrid.CESEnum_GridColDataType.EStrType, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        grid.ChkMultiSelect = True : grid.MultiSelectChecked = True
        ' The row count is fixed to the task count up front. Both loops below write into these
        ' rows and never add more.
        grid.RowCount = tasks.Count

        Dim i As Integer
        '初始化允许公式执行的任务网格，先填已经选择的任务
        If Len(selectedTasks) > 0 Then
            Dim Arow() As String
            Arow = Split(selectedTasks, ",")
            For i = 0 To UBound(Arow)
                Dim w As CLDBCommon.cWfTask
                ' Each listed entry is used as a lookup key into tasks; an entry with no match
                ' leaves its row blank at that position.
                w = tasks.Item(Arow(i))
                If Not w Is Nothing Then
                    With w
                        grid.SetRow(i, .TName, .TId)
                        grid.Checked(i) = True
                    End With
                End If
            Next
        End If
        Dim indx As Integer
        ' After the For loop, i equals the number of listed entries (0 when the list is empty), so
        ' unselected tasks start on the next free row. For example, "a,b" makes them start at row
        ' 2.
        indx = i
        '初始化允许公式执行的任务网格，再填未被选择的任务
        Dim notSelected As Boolean
        ' With an empty selection list this stays True, so every task is treated as unselected.
        notSelected = True
        Dim n As Integer
        n = tasks.Count
        For i = 0 To tasks.Count - 1
            Dim w As CLDBCommon.cWfTask
            w = tasks.Item(i)
            If Len(selectedTasks) > 0 Then
                ' Membership is tested by TName against the comma list.
                notSelected = Not ObtaTor.PubFunc.ItemExists(w.TName, selectedTasks, ",")
            End If
            If notSelected = True Then
                indx = indx + 1
                grid.SetRow(indx - 1, w.TName, w.TId)
                ' Stops once the last row (indx = tasks.Count) has been filled, so later tasks are
                ' never written past RowCount.
                If indx = n Then Exit For
            End If
        Next
    End Sub

    '提示输入实体表达式
    Public Function ShowExpressionEditor(ByRef expression As String, Optional ByRef isClassic As Boolean = False, Optional ByRef outDataType As Enum_ExpDataType = Nothing, Optional ByVal useFor As Enum_esExpUseFor = 7, Optional ByVal dataType As Enum_ExpDataType = 5, Optional ByVal sAlias As String = "", Optional ByVal objIdList As String = "", Optional ByVal attrIdList As String = "", Optional ByVal multiSelect As Boolean = False, Optional ByVal maxSelections As Integer = 0, Optional ByVal title As String = "", Optional ByVal instruction As String = "") As Boolean
        ' Opens frmDgn_Exp with every option passed straight through. The function result stays
        ' False unless the dialog returns OK.
        On Error GoTo L1
        Dim vFrm As frmDgn_Exp
        Dim vI As Integer
        Dim vStr As String
        Dim l_rltvExp As String
        vFrm = New frmDgn_Exp
        vStr = "" : l_rltvExp = ""
        vI = vFrm.ShowAndReturn(expression, isClassic, outDataType, useFor, dataType, sAlias, objIdList, attrIdList, multiSelect, maxSelections, title, instruction, vStr, l_rltvExp, False)
        ' Only OK counts as confirmed. Errors report under "inputExp" and return False.
        If vI = DialogResult.OK Then
            ShowExpressionEditor = True
        End If
L0:
        vFrm = Nothing
        Exit Function
L1:
        ShowExpressionEditor = False
        ErrorControl.EchoError(Err.Number, Err.Description, "inputExp", True, 0)
        ' Resume clears the error and routes through the common exit at L0.
        Resume L0
    End Function
End Module

Friend Module ControlHelper
    ''' <summary>
    ''' Brings the window to the front without taking its topmost state. The style bit tested is the
    ''' minimized flag, and a normal or maximized window is left at its size.
    ''' </summary>
    Public Sub ActivateWindow(ByVal hWnd As Integer)
        ' Save window style
        Dim c As Integer
        c = NativeMethods.GetWindowLong(New IntPtr(hWnd), -16)

        '' Restore window if minimised. Must be done before SetWindowPos
        '' call, otherwise window will be restored whilst still being 
        '' behind any overlapping windows.
        If (c And &H20000000) = &H20000000 Then
            NativeMethods.ShowWindow(New IntPtr(hWnd), NativeMethods.ShowWindowCommands.Restore)
        End If

        ' Set window as a "toppost" window. This is required to ensure window
        ' floats above any later instantiated windows (SWP_NOSIZE Or SWP_NOMOVE)
        NativeMethods.SetWindowPos(New IntPtr(hWnd), New IntPtr(-1), 0, 0, 0, 0, 3UI)

        ' Clear the window as a "toppost" window. This just places the windows
        ' at the top of the stack, after the system has done it's own "clever"
        ' ordering but before other applications "toppost" windows are placed
        NativeMethods.SetWindowPos(New IntPtr(hWnd), New IntPtr(-2), 0, 0, 0, 0, 3UI)

        ' Set input focus to window (make top of stack)
        NativeMethods.SetForegroundWindow(New IntPtr(hWnd))
    End Sub

    ''' <summary>
    ''' Same sequence as ActivateWindow, but Restore is sent unconditionally, so a maximized window
    ''' is also returned to its normal size.
    ''' </summary>
    Public Sub ForceActivateWindow(ByVal hWnd As Integer)
        ' Save window style
        Dim vStyle As Integer
        vStyle = NativeMethods.GetWindowLong(New IntPtr(hWnd), -16)
        NativeMethods.ShowWindow(New IntPtr(hWnd), NativeMethods.ShowWindowCommands.Restore)

        ' Set window as a "toppost" window. This is required to ensure window
        ' floats above any later instantiated windows (SWP_NOSIZE Or SWP_NOMOVE)
        NativeMethods.SetWindowPos(New IntPtr(hWnd), New IntPtr(-1), 0, 0, 0, 0, 3UI)

        ' Clear the window as a "toppost" window. This just places the windows
        ' at the top of the stack, after the system has done it's own "clever"
        ' ordering but before other applications "toppost" windows are placed
        NativeMethods.SetWindowPos(New IntPtr(hWnd), New IntPtr(-2), 0, 0, 0, 0, 3UI)

        ' Set input focus to window (make top of stack)
        NativeMethods.SetForegroundWindow(New IntPtr(hWnd))
    End Sub

    ''' <summary>
    ''' Empty or Nothing text returns 0 without calling the encoder. Otherwise the count follows
    ''' Encoding.Default, so a non-ASCII character can count as more than one byte.
    ''' </summary>
    Public Function GetByteCount(ByVal text As String) As Integer
        Dim BytesCount As Integer

        If Len(text) = 0 Then
            BytesCount = 0
        Else
            BytesCount = System.Text.Encoding.Default.GetByteCount(text)
        End If
        Return BytesCount
    End Function

    ''' <summary>
    ''' Shows the first entries of items with the comma-separated captions and hides the rest up to
    ''' itemCount. For example, "Open,-,Save" becomes "Open,Save", which shows items 0 and 1 and
    ''' hides the others. items must have at least as many entries as there are captions.
    ''' </summary>
    Public Sub SetMenuItems(ByVal menuText As String, ByVal items() As ToolStripMenuItem, ByVal itemCount As Integer)
        Dim SubMenuText As String
        SubMenuText = IIf(menuText Is Nothing _
            Or menuText = DpiScaler.LocalizeText("45508", "帮助"), "", menuText)

        ' Removes the localized help caption and separator entries that follow a comma. A menu
        ' consisting only of the help caption was already mapped to empty above.
        SubMenuText = SubMenuText.Replace("," & DpiScaler.LocalizeText("45508", "帮助"), "")
        SubMenuText = SubMenuText.Replace(",-", "")
        Dim AskStr() As String
        Dim I As Integer
        Dim IntUBound As Integer
        IntUBound = -1
        If SubMenuText <> "" Then
            AskStr = Split(SubMenuText, ",")
            IntUBound = UBound(AskStr)
            For I = 0 To IntUBound
                items(I).Enabled = True
                items(I).Text = AskStr(I)
                items(I).Visible = True
            Next
        End If

        ' IntUBound stays -1 when there are no captions, so every item from 0 to itemCount - 1 is
        ' hidden.
        For I = IntUBound + 1 To itemCount - 1
            items(I).Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the combo with a leading localized entry valued -1, followed by one entry per
    ''' column index in columnList, each captioned with that column's trimmed header. Every part of
    ''' columnList must convert with CInt, so an empty list raises an error at the first CInt.
    ''' </summary>
    Public Sub FillColumnCombo(ByRef grid As ControlLibrary.MyGrid, ByRef combo As ControlLibrary.MyCbo, ByVal columnList As String)
        '初始化依据列下拉框
        If combo.Items.Count > 0 Then
            combo.Clear()
        End If
        Dim Arow() As String
        Arow = Split(columnList, ",")

        combo.Items.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R12"), -1))
        Dim i As Integer
        For i = 0 To UBound(Arow)
            combo.Items.Add(New ControlLibrary.CboItem(Trim(grid.HeaderText(CInt(Arow(i)))), CInt(Arow(i))))
        Next
    End Sub

    ''' <summary>
    ''' A Transparent BackColor is accepted only once SupportsTransparentBackColor is on, so the
    ''' style has to be set first.
    ''' </summary>
    Public Sub MakeTransparent(ByVal textBox As MetroFramework.Controls.MetroTextBox)
        SetControlStyle(textBox, ControlStyles.SupportsTransparentBackColor, True)
        textBox.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' SetStyle is protected on Control, so it is reached by reflection from outside the control
    ''' class. Returns False when the method is not found or ctl is Nothing, and the style is then
    ''' unchanged.
    ''' </summary>
    Private Function SetControlStyle(ByVal ctl As Control, ByVal style As ControlStyles, ByVal value As Boolean) As Boolean
        Dim vResult As Boolean = False

        Dim t As Type = GetType(Control)
        Dim setstyle As Reflection.MethodInfo = t.GetMethod("SetStyle", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        If setstyle IsNot Nothing AndAlso ctl IsNot Nothing Then
            setstyle.Invoke(ctl, New Object() {style, value})
            vResult = True
        End If

        Return vResult
    End Function

    ''' <summary>
    ''' Sends WM_SETREDRAW to stop or resume painting. DisableRedraw should be followed by
    ''' EnableRedraw, which also refreshes so the changes made in between are painted.
    ''' </summary>
    Public Class RedrawHelper
        '闪烁控件
        Private Const WmSetredraw As Integer = &HB
        Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

        Private Shared Sub EnableRedraw(ByVal ctl As Control, ByVal refresh As Boolean)
            If ctl.IsDisposed Then
                Exit Sub
            End If
            ' The IsDisposed check above keeps Handle from being read on a disposed control.
            SendMessage(ctl.Handle.ToInt32(), WmSetredraw, 1, 0)

            If refresh Then
                ctl.Refresh()
            End If
        End Sub

        Public Shared Sub DisableRedraw(ByVal ctl As Control)
            If ctl.IsDisposed Then Exit Sub
            SendMessage(ctl.Handle.ToInt32(), WmSetredraw, 0, 0)
        End Sub

        Public Shared Sub EnableRedraw(ByVal ctl As Control)
            EnableRedraw(ctl, True)
        End Sub
    End Class
End Module

''' <summary>
''' Name checks for user-defined tables and objects, together with the helpers that clean text typed
''' into boxes.
''' </summary>
Friend Module NameValidator
    Public Const SpecialCharacters As String = "%^&*()+\=-:'<>?;[]{}/.,"""

    ''' <summary>
    ''' Read once when the module is initialised. IsReservedWord reads indices 0 to 25, so the array
    ''' needs at least 26 entries.
    ''' </summary>
    Public ReservedWords() As String = ValidFunc.g_arrPreservedWord

    '屏蔽任何一位数据中包含的标点符号，空格，控制字符
    Public Function StripSpecialChars(ByVal text As String, Optional ByVal specialChars As String = "") As String
        ' Drops every character found in specialChars (case-insensitive) and every space, then
        ' removes control characters. For example, "a b(c)" becomes "abc". Passing "" selects the
        ' default set, so an empty set cannot be requested.
        Dim i As Integer ' loop variable.
        Dim j As Integer ' string length.
        Dim s As String
        Dim S_out As String
        Dim k As String ' single character.
        S_out = ""
        If specialChars = "" Then specialChars = SpecialCharacters
        j = Len(text)
        For i = 1 To j
            k = Mid(text, i, 1)
            If InStr(1, specialChars, k, vbTextCompare) = 0 And k <> " " Then
                S_out = S_out & k
            End If
        Next
        s = TrimControlChars(S_out)

        StripSpecialChars = s
    End Function

    ''' <summary>
    ''' Trim removes only spaces at the ends. Backspace, tab, LF and CR are then removed anywhere in
    ''' the text, so "a\tb" becomes "ab".
    ''' </summary>
    Public Function TrimControlChars(ByVal value As String) As String
        Dim N_out As String
        N_out = Trim(value)
        N_out = Replace(N_out, vbBack, "")
        N_out = Replace(N_out, vbTab, "")
        N_out = Replace(N_out, vbLf, "")
        N_out = Replace(N_out, vbCr, "")
        TrimControlChars = N_out
    End Function

    ''' <summary>
    ''' Applies the object-name rules first, then table-specific limits. Names of three characters
    ''' or fewer skip the prefix and suffix checks, so "ES_" itself passes. For example, "es_orders"
    ''' and "Orders_Bak" are rejected, while "orders" passes.
    ''' </summary>
    Public Function ValidateTableName(ByVal tableName As String, ByRef errMsg As String) As Boolean
        ValidateTableName = False

        '检查表名是否合法，合法返回true,不合法返回false,并返回原因
        Dim N_OK As Boolean
        N_OK = ValidateObjectName(tableName, errMsg)
        If Not N_OK Then Exit Function
        '表名检验
        Dim s_check As String
        s_check = UCase(tableName)
        ' The 31 limit counts characters, while ValidateObjectName's 256 limit counts characters
        ' above code 255 twice.
        If Len(s_check) <= 3 Then
            ValidateTableName = True
            Exit Function
        ElseIf Len(s_check) > 31 Then
            errMsg = DpiScaler.LocalizeText("R76", "表名的长度不能超过31")
            Exit Function
        ElseIf Left(s_check, 3) = "ES_" Then
            errMsg = DpiScaler.LocalizeText("R70", "您自己定义的表名请不要以 ES_开头，以免和系统表重名")
            Exit Function
        ElseIf Right(s_check, 3) = "_WI" Or Right(s_check, 4) = "_BAK" Then
            errMsg = DpiScaler.LocalizeText("R71", "您自己定义的表名请不要以 _wi 或 _bak 结尾，以免和系统表重名")
            Exit Function
        End If
        ValidateTableName = True
    End Function

    ''' <summary>
    ''' Returns False with errMsg set at the first failure, checked in this order: forbidden
    ''' punctuation, weighted length, reserved word. Spaces are not rejected here.
    ''' </summary>
    Public Function ValidateObjectName(ByVal objectName As String, ByRef errMsg As String) As Boolean
        '检查名称中是否含有非法字符，字符长度是否超限，是否采用保留关键字
        Dim I As Integer
        I = Len(objectName)
        Dim N_Len As Integer
        N_Len = 0
        Dim N_Char As String
        Dim q As Integer
        For q = 1 To I
            N_Char = Mid(objectName, q, 1)
            If InStr(1, "%^&*()+\=-:'<>?;[]{}/.,""", N_Char, vbTextCompare) > 0 Then
                errMsg = ErrorControl.ErrMsg(100, objectName, N_Char)
                Exit Function
            End If
            ' Characters above code 255 count double; for example, 130 such characters weigh 260
            ' and exceed 256.
            If AscW(N_Char) > 255 Or AscW(N_Char) < 0 Then
                N_Len = N_Len + 2
            Else
                N_Len = N_Len + 1
            End If
        Next q
        If N_Len > 256 Then
            errMsg = ErrorControl.ErrMsg(51, objectName)
            Exit Function
        End If
        If IsReservedWord(objectName) Then
            errMsg = ErrorControl.ErrMsg(55, objectName)
            Exit Function
        End If
        ValidateObjectName = True
    End Function

    ''' <summary>
    ''' Each array entry is a "/"-delimited word list, and a word matches only when found as
    ''' "/WORD/" in an entry. For example, an entry "/SELECT/FROM/" matches "select".
    ''' </summary>
    Private Function IsReservedWord(ByVal word As String) As Boolean
        Dim i As Integer
        IsReservedWord = False
        For i = 0 To 25
            If InStr(1, UCase(ReservedWords(i)), "/" & UCase(Trim(word)) & "/", vbTextCompare) > 0 Then
                IsReservedWord = True
                Exit For
            End If
        Next
    End Function

    '检查控件是否为空
    Public Function ValidateRequiredText(ByVal textBox As MetroFramework.Controls.MetroTextBox, ByVal caption As String) As Boolean
        Dim b_stane As Boolean
        If textBox.Enabled = True AndAlso textBox.Visible = True Then
            b_stane = 1
        Else
            b_stane = 0
        End If
        ' Only a box the user can edit is cleaned, and the cleaned text is written back to the
        ' control. A hidden or disabled box is still required to be non-empty.
        If b_stane Then
            '去除空字符
            textBox.Text = StripSpecialChars(textBox.Text)
        End If
        If textBox.Text = "" Then
            ' Both ASCII and full-width colons are stripped from the caption before it is appended
            ' to the prompt.
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R72", "请输入") + caption.Replace(":", "").Replace("：", ""))
            If b_stane = True Then
                textBox.Focus()
            End If
            ValidateRequiredText = False
            Exit Function
        End If
        ValidateRequiredText = True
    End Function
End Module

Namespace ObtaTor
    ''' <summary>
    ''' 提供一些显示界面的控制方法
    ''' </summary>
    Public Class CesControl
        ''' <summary>
        ''' Carries the settings from ShowWaiting to the worker thread that creates and runs the
        ''' waiting form.
        ''' </summary>
        Friend Class WaitingState
            Public Delay As Integer
            Public DelayShowTime As Integer
            Public Message As String
            Public ShowTime As Boolean
            Public Owner As System.Windows.Forms.Form
            ''' <summary>
            ''' Created unsignalled. ShowWaiting blocks on it until the form's handle exists on the
            ''' worker thread.
            ''' </summary>
            Public Ready As New System.Threading.ManualResetEvent(False)
            Public Sub RunWaitingForm()
                Dim waitForm As New frmPub_WaitingMessage
                waitForm.Init(Message, Delay, ShowTime, DelayShowTime, Owner)
                frmWaiting = waitForm
                ' The form runs its own message loop on this thread, so it keeps painting while
                ' the calling thread is busy. frmWaiting is set before the loop starts, and Ready
                ' once the form has its handle on this thread, so that SetWaitingMsg and
                ' EndWaiting reach it from the calling thread.
                AddHandler waitForm.HandleCreated, Sub() Ready.Set()
                Application.Run(New ApplicationContext(waitForm))
            End Sub
        End Class

        ''' <summary>
        ''' Holds the most recent waiting form and is not cleared on close. Callers rely on the
        ''' IsDisposed test to skip a form that has already closed.
        ''' </summary>
        Private Shared frmWaiting As frmPub_WaitingMessage

        ''' <summary>
        ''' Turns a failed MarkOpen into a raised error carrying its number and description, then
        ''' returns False. The message is shown only when both showError and echoError are True, and
        ''' isOpened is passed through by reference.
        ''' </summary>
        Friend Shared Function TryMarkOpen(ByVal key As String, ByVal name As String, ByVal exclusive As Boolean, ByVal showError As Boolean, Optional ByRef isOpened As Boolean = False, Optional ByVal echoError As Boolean = True) As Boolean
            On Error GoTo L1
            If Not SessionContext.Esm.MarkOpen(key, name, exclusive, isOpened) Then
                Err.Raise(SessionContext.Esm.ErrNumber, , SessionContext.Esm.ErrDescription)
            End If
            TryMarkOpen = True
L0:
            Exit Function
L1:
            TryMarkOpen = False
            If showError Then
                If echoError Then
                    ErrorControl.EchoError(Err.Number, Err.Description, Err.Source, True, 0)
                End If
            End If
            Resume L0
        End Function

        Public Shared Function GetTabs_new_(ByVal rtId As String, Optional ByVal tId As Integer = 0) As ESRtTables
            Dim ext As ESRtTables
            ext = Nothing
            Dim tmpAcl As cUserTmpAcl = New cUserTmpAcl
            ' Has no handler, so a failed fetch surfaces to the caller as an exception carrying
            ' the number and description from SessionContext.Esm.
            If Not SessionContext.Esm.GetBenchTmpTable(ext, tmpAcl, rtId, SessionContext.ConnState.loginInfo.userId, SessionContext.UserOption, tId, True) Then Err.Raise(SessionContext.Esm.ErrNumber, , SessionContext.Esm.ErrDescription)
            Dim repattch As ESAttchFieldRepo = New ESAttchFieldRepo
            repattch.Connect(SessionContext.ConnState, "", "")
            ' The attach fields are loaded into the same ext object that is returned below.
            repattch.GetAll(ext)
            GetTabs_new_ = ext
            ext = Nothing
        End Function

        ''' <summary>
        ''' 显示正在等待的消息窗体
        ''' </summary>
        ''' <param name="msg">消息 </param>
        ''' <param name="delay">多长时间后显示，默认为0毫秒（直接显示）</param>
        ''' <remarks></remarks>
        Public Shared Sub ShowWaiting(Optional ByVal msg As String = "", Optional ByVal delay As Integer = 0,
                                      Optional ByVal showTime As Boolean = False, Optional ByVal delayShowTime As Integer = 0)
            '获取当前应用成活动窗体
            Dim vParam As New WaitingState
            With vParam
                .ShowTime = showTime
                .Delay = delay
                .Message = msg
                .DelayShowTime = delayShowTime
                .Owner = Nothing
            End With

            ' The owner is the open form whose handle matches the foreground window, or none.
            Dim vHwnd As IntPtr
            vHwnd = NativeMethods.GetForegroundWindow

            ' Application.OpenForms can include the waiting form, which lives on another thread.
            ' Reading its Handle there would fail the cross-thread check, so the check is switched
            ' off only for this scan and then set back as it was.
            Dim checkCalls As Boolean = Control.CheckForIllegalCrossThreadCalls
            Control.CheckForIllegalCrossThreadCalls = False
            For Each vForm As Form In Application.OpenForms
                If vForm.Handle = vHwnd Then
                    vParam.Owner = vForm
                    Exit For
                End If
            Next
            Control.CheckForIllegalCrossThreadCalls = checkCalls
            ' If the foreground window is itself a waiting form, its owner is taken instead, so
            ' the new form attaches to the real window.
            If TypeOf vParam.Owner Is frmPub_WaitingMessage Then vParam.Owner = vParam.Owner.Owner
            ' Any earlier waiting form is closed before a new one is started.
            EndWaiting()
            Dim vThrd As New System.Threading.Thread(AddressOf vParam.RunWaitingForm)
            vThrd.Start()
            ' Blocks until the worker thread's form has a handle, so frmWaiting can be used as
            ' soon as this returns.
            vParam.Ready.WaitOne()
            System.Threading.Thread.Sleep(100)
            System.Windows.Forms.Application.DoEvents()
        End Sub

        ''' <summary>
        ''' 改变正在等待的窗体显示的消息
        ''' </summary>
        ''' <param name="msg">新消息 </param>
        ''' <remarks></remarks>
        Public Shared Sub SetWaitingMsg(ByVal msg As String)
            ' Does nothing when no waiting form exists or the last one has already closed.
            If frmWaiting IsNot Nothing AndAlso Not frmWaiting.IsDisposed Then
                frmWaiting.SetMessage(msg)
            End If
        End Sub

        ''' <summary>
        ''' 结束等待消息窗体的显示
        ''' </summary>
        ''' <remarks></remarks>
        Public Shared Sub EndWaiting()
            ' The owner is activated before closing, so focus returns to that window as the
            ' waiting form disappears.
            If frmWaiting IsNot Nothing AndAlso Not frmWaiting.IsDisposed Then
                If frmWaiting.Owner IsNot Nothing Then
                    frmWaiting.Owner.Activate()
                End If
                ' Closing the form ends Application.Run on the worker thread, because it is the
                ' main form of that thread's ApplicationContext.
                frmWaiting.Close()
            End If
        End Sub

    End Class
End Namespace
