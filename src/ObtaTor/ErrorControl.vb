' Shows errors and messages to the user and builds message text from localized resource strings.
' Text helpers replace each "@" placeholder with an argument, in order. RaiseError adds a fixed
' offset to a resource number before raising it, and EchoError removes that offset again before it
' checks the number. The many EchoMsg overloads fill in default buttons, icons and owner, then all
' reach the one that calls MessageBox.Show. When EchoError sees a closed-connection error, it
' clears the login state and asks for a new login instead of showing the error form.
Option Compare Text
Imports ESCore
Imports System.Windows.Forms

Namespace ObtaTor
Public Class ErrorControl
    Public Shared Function Push(ByVal itm As String, ByVal stack As String) As String
        ' Puts itm on top of a CRLF-separated stack, so Push("a", "b") gives "a" & vbCrLf & "b",
        ' and an empty stack gives just "a".
        Push = itm & IIf(stack = "", "", vbCrLf & stack).ToString
    End Function

    Public Shared Sub AssignErr(ByVal errInfo As CesError, ByVal errNumber As Integer, ByVal errPara As String, ByVal errSource As String)
        errInfo.SetError(errNumber, errPara, errSource)
    End Sub

    ''' <summary>
    ''' Same as the next overload with hwnd moved to the end, so callers can leave it out; isTopMost
    ''' is passed as False.
    ''' </summary>
    Public Shared Function EchoError(ByVal errNumber As Integer, Optional ByVal errDesc As String = "", Optional ByVal errSource As String = "", Optional ByVal notLogout As Boolean = True, Optional ByVal hwnd As Integer = 0) As Boolean
        Return EchoError(hwnd, errNumber, errDesc, errSource, notLogout, False)
    End Function
    ''' <summary>
    ''' Returns True after showing the error form; the reconnect branch sets no return value, so it
    ''' returns False.
    ''' </summary>
    Public Shared Function EchoError(ByVal hwnd As Integer, ByVal errNumber As Integer, Optional ByVal errDesc As String = "", Optional ByVal errSource As String = "", Optional ByVal notLogout As Boolean = True, Optional ByVal isTopMost As Boolean = False) As Boolean
        Dim realNo As Integer, frmErr As frmPub_EchoError, errS As String
        ' Ends any wait state first so the message or error form is not covered by it.
        Call CesControl.EndWaiting()
        realNo = errNumber
        ' Numbers raised by RaiseError carry the offset -2147221504, so RaiseError(40208) raises
        ' -2147181296, and this line turns it back into 40208 before the check below.
        If errNumber < 0 And errNumber > -2147221504 Then realNo = errNumber - -2147221504
        ' The reconnect path is taken either by number or when the description holds one of the
        ' connection-closed texts.
        If realNo = 40208 OrElse CheckConnClose_(errDesc) Then
            If notLogout Then EchoMsg(hwnd, DpiScaler.LocalizeText("R56"))
            Reconnect_(notLogout)
        Else
            errS = GetErrSource(errSource)
            frmErr = New frmPub_EchoError
            ' The dialog result is ignored; both outcomes return True.
            If frmErr.ShowAndReturn(errNumber, errDesc, errS, hwnd) = DialogResult.OK Then
            End If
            frmErr = Nothing
            Return True
        End If
    End Function

    Private Shared Sub Reconnect_(ByVal notLogout As Boolean)
        ' Marks the session as logged out in every case, while the re-login event is raised only
        ' when notLogout is True.
        SessionContext.ConnState.loginInfo.loginOk = False
        If notLogout Then ObtaTorEvent.RaiseEventReLogin()
    End Sub
    Public Shared Function CheckConnClose_(ByVal errDesc As String) As Boolean
        ' Case-insensitive search of errDesc for either of two localized resource texts.
        CheckConnClose_ = InStr(1, errDesc, DpiScaler.LocalizeText("R8302"), CompareMethod.Text) > 0 OrElse InStr(1, errDesc, DpiScaler.LocalizeText("R8303"), CompareMethod.Text) > 0
    End Function

    Public Shared Function EchoMsg(ByVal msg As String) As DialogResult
        Return EchoMsg(msg, "")
    End Function
    Public Shared Function EchoMsg(ByVal hwnd As Integer, ByVal msg As String) As DialogResult
        Return EchoMsg(hwnd, msg, "")
    End Function
    Public Shared Function EchoMsg(ByVal msg As String, ByVal isExclamation As Boolean) As DialogResult
        Return EchoMsg(msg, isExclamation, "")
    End Function
    Public Shared Function EchoMsg(ByVal hwnd As Integer, ByVal msg As String, ByVal isExclamation As Boolean) As DialogResult
        Return EchoMsg(hwnd, msg, isExclamation, "")
    End Function
    Public Shared Function EchoMsg(ByVal msg As String, ByVal source As String) As DialogResult
        ' Text-only overloads end here with an OK button, the Information icon and no owner
        ' window.
        Return EchoMsg(0, msg, MessageBoxButtons.OK, source, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
    End Function
    Public Shared Function EchoMsg(ByVal hwnd As Integer, ByVal msg As String, ByVal source As String) As DialogResult
        Return EchoMsg(hwnd, msg, MessageBoxButtons.OK, source, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
    End Function
    Public Shared Function EchoMsg(ByVal msg As String, ByVal isExclamation As Boolean, ByVal source As String) As DialogResult
        Return EchoMsg(0, msg, MessageBoxButtons.OK, source, IIf(isExclamation, MessageBoxIcon.Exclamation, MessageBoxIcon.Information), MessageBoxDefaultButton.Button1)
    End Function
    Public Shared Function EchoMsg(ByVal hwnd As Integer, ByVal msg As String, ByVal isExclamation As Boolean, ByVal source As String) As DialogResult
        Return EchoMsg(hwnd, msg, MessageBoxButtons.OK, source, IIf(isExclamation, MessageBoxIcon.Exclamation, MessageBoxIcon.Information), MessageBoxDefaultButton.Button1)
    End Function
    Public Shared Function EchoMsg(ByVal msg As String, ByVal buttons As MessageBoxButtons) As DialogResult
        Return EchoMsg(msg, buttons, "")
    End Function
    Public Shared Function EchoMsg(ByVal msg As String, ByVal buttons As MessageBoxButtons, ByVal defaultButton As MessageBoxDefaultButton) As DialogResult
        ' Uses the Question icon with the caller's default button.
        Return EchoMsg(msg, buttons, "", MessageBoxIcon.Question, defaultButton)
    End Function
    Public Shared Function EchoMsg(ByVal msg As String, ByVal buttons As MessageBoxButtons, ByVal source As String) As DialogResult
        ' Button-choice overloads default to the Question icon with the second button as default,
        ' so Enter picks the second choice.
        Return EchoMsg(0, msg, buttons, source, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
    End Function
    Public Shared Function EchoMsg(ByVal msg As String, ByVal buttons As MessageBoxButtons, ByVal source As String, ByVal icon As MessageBoxIcon, ByVal defaultButton As MessageBoxDefaultButton) As DialogResult
        Return EchoMsg(0, msg, buttons, source, icon, defaultButton)
    End Function
    Public Shared Function EchoMsg(ByVal hwnd As Integer, ByVal msg As String, ByVal buttons As MessageBoxButtons, ByVal source As String, ByVal icon As MessageBoxIcon, ByVal defaultButton As MessageBoxDefaultButton) As DialogResult
        ' Every EchoMsg overload ends here.
        Dim s As String = GetErrSource(source)
        ' A zero hwnd shows an unowned box; any other value is wrapped as an IntPtr and passed as
        ' the owner window.
        If hwnd = 0 Then
            EchoMsg = System.Windows.Forms.MessageBox.Show(msg, s, buttons, icon, defaultButton)
        Else
            EchoMsg = System.Windows.Forms.MessageBox.Show(New WindowWrapper(New System.IntPtr(hwnd)), msg, s, buttons, icon, defaultButton)
        End If
    End Function
    Private Shared Function GetErrSource(ByVal errSource As String) As String
        ' Each case falls through to Case Else, so the source text comes back unchanged.
        Select Case errSource
            Case Else
                GetErrSource = errSource
        End Select
    End Function
    Public Shared Sub EchoError(ByVal obj As ICesError, Optional ByVal hwnd As Integer = 0)
        ' Passes the error's source along and keeps notLogout True.
        Call EchoError(obj.ErrNumber, obj.ErrDescription, obj.Source, True, hwnd)
    End Sub
    Public Shared Sub EchoError(ByVal obj As Object, Optional ByVal hwnd As Integer = 0)
        ' Late-bound: reads errNumber and errDescription from any object at run time, with an
        ' empty source.
        Call EchoError(obj.errNumber, obj.errDescription, hwnd:=hwnd)
    End Sub
    Public Shared Sub EchoError(ByVal e As Exception, Optional ByVal errNum As Integer = -1, Optional ByVal source As String = "", Optional ByVal hwnd As Integer = 0)
        Call EchoError(errNum, e.Message, source, , hwnd)
    End Sub
    Public Shared Function QuestionStyle() As MessageBoxButtons
        Return MessageBoxButtons.YesNo
    End Function
    Public Shared Function GetErrMsgFromRes(ByVal resNum As String, ByVal defaultV As String, ByVal ParamArray params() As Object) As String
        Dim errStr As String
        errStr = DpiScaler.LocalizeText(resNum, defaultV)
        ' Looks up resNum, falling back to defaultV, then fills the placeholders as GetErrMsg
        ' does.
        GetErrMsgFromRes = GetErrMsg(errStr, params)
    End Function
    Public Shared Function GetErrMsg(ByVal errMsg As String, ByVal ParamArray params() As Object) As String
        Dim i As Integer, si As Integer
        Dim errStr As String = errMsg
        If IsArray(params) Then
            For i = 0 To UBound(params)
                ' Each param replaces the next "@" after the last inserted value, in brackets.
                ' "Field @ in @" with ("A","B") gives "Field [A] in [B]". Extra params are
                ' dropped, and an unmatched "@" stays.
                si = InStr(si + 1, errStr, "@", CompareMethod.Text)
                If si <= 0 Then Exit For
                errStr = Mid(errStr, 1, si - 1) & "[" & params(i) & "]" & Mid(errStr, si + 1)
                ' For "Field @ in @" with "A" first, si is 7, the inserted "[A]" is 3 long, and si
                ' becomes 9, so the next search starts at 10, after "]".
                si = si + Len("[" & params(i) & "]") - 1
            Next
        End If
        GetErrMsg = errStr
    End Function
    Public Shared Function GetErrMsg1(ByVal errMsg As String, ByVal ParamArray params() As Object) As String
        Dim i As Integer, si As Integer
        Dim errStr As String = errMsg
        If IsArray(params) Then
            For i = 0 To UBound(params)
                si = InStr(si + 1, errStr, "@", CompareMethod.Text)
                If si <= 0 Then Exit For
                ' Like GetErrMsg but without brackets: "Field @" with "A" gives "Field A".
                errStr = Mid(errStr, 1, si - 1) & params(i) & Mid(errStr, si + 1)
                ' Moves past the inserted value so an "@" inside a parameter is not replaced.
                si = si + Len("" & params(i)) - 1
            Next
        End If
        GetErrMsg1 = errStr
    End Function
    ''' <summary>Raises resource error errNumber with no source.</summary>
    Public Shared Sub RaiseError(ByVal errNumber As Integer)
        RaiseError(errNumber, "")
    End Sub
    Public Shared Sub RaiseError(ByVal errNumber As Integer, ByVal errSource As String, ByVal ParamArray params() As Object)
        Dim i As Integer, si As Integer
        ' The message comes from the resource named by errNumber, before the offset is added.
        Dim errStr As String = DpiScaler.LocalizeText(errNumber)
        If IsArray(params) Then
            For i = 0 To UBound(params)
                si = InStr(si + 1, errStr, "@", CompareMethod.Text)
                If si <= 0 Then Exit For
                errStr = Mid(errStr, 1, si - 1) & "[" & params(i) & "]" & Mid(errStr, si + 1)
                si = si + Len("[" & params(i) & "]") - 1
            Next
        End If
        ' Adds the same offset that EchoError removes, so that resource numbers can be recovered
        ' on display.
        Err.Raise(-2147221504 + errNumber, errSource, errStr)
    End Sub
    Public Shared Function ErrMsg(ByVal number As Integer, ByVal ParamArray params() As Object) As String
        ' Resume Next keeps a failed resource lookup from throwing, and Err.Number is checked just
        ' after it.
        On Error Resume Next
        Dim errStr As String, i As Integer, si As Integer
        Dim bSysErr As Boolean
        errStr = DpiScaler.LocalizeText(number)
        If Err.Number <> 0 Then
            ' Falls back to the bare number as text; parameters are then appended with commas and
            ' no separator after the number, so 5 with "x" and "y" gives "5x,y".
            errStr = number
            bSysErr = True
        End If
        If IsArray(params) Then
            For i = 0 To UBound(params)
                If bSysErr Then
                    errStr = errStr & IIf(i = 0, "", ",") & params(i)
                Else
                    si = InStr(si + 1, errStr, "@", CompareMethod.Text)
                    If si > 0 Then
                        errStr = Mid(errStr, 1, si - 1) & "[" & params(i) & "]" & Mid(errStr, si + 1)
                        si = si + Len("[" & params(i) & "]") - 1
                    Else
                        Exit For
                    End If
                End If
            Next
            ' The result is set only inside this block.
            ErrMsg = errStr
        End If
    End Function

    Public Shared Sub EchoCustomMsg(ByVal msg As String)
        Dim f As New frmPub_EchoMsg
        ' Shows the custom message form and discards its result.
        Call f.ShowAndReturn(msg)
        f = Nothing
    End Sub
End Class
End Namespace
