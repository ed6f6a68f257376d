' Collects a copy count, an optional page range and a selection flag, and returns them to the
' caller as one packed string. ShowAndReturn shows the form and copies the string that MakeResult
' builds into its ByRef argument, but only when the result is OK. Print checks the range with
' CheckInput before building the string, while Preview builds it directly. The numeric boxes drop
' non-digit keystrokes and replace invalid entries when they lose focus.
Option Compare Text
Namespace ObtaTor
Partial Public Class frmRun_PrePrint
    Inherits BaseDialogForm

    ''' <summary>
    ''' Each value is also the index of its field in the array that MakeResult joins, so these
    ''' values set the field order.
    ''' </summary>
    Enum PrintOptionType
        eCopies = 0
        ePageRange = 1
        eSheetRange = 2
    End Enum

    Dim mOptions As String

    ''' <summary>
    ''' If the dialog is cancelled, sPrintOptions keeps the value the caller passed in.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByRef sPrintOptions As String) As DialogResult
        MyBase.ShowAndReturn()
        ShowAndReturn = Me.DialogResult
        If ShowAndReturn = Windows.Forms.DialogResult.OK Then
            sPrintOptions = Me.mOptions
        End If
    End Function
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles btnCnl.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdPreview_Click(sender As Object, e As EventArgs) Handles cmdPreview.Click
        MakeResult(False)
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        If CheckInput() Then Return
        MakeResult(True)
    End Sub
    Private Sub TextRangeStart_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextCopies.KeyPress
        ' Only digits and Backspace get through; any other key is replaced with a null char, which
        ' discards it.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> Convert.ToChar(Keys.Back) Then
            e.KeyChar = Convert.ToChar(0)
        End If
    End Sub
    Private Sub TextCopies_LostFocus(sender As Object, e As EventArgs) Handles TextCopies.LostFocus
        If Trim(TextCopies.Text) = "" Then TextCopies.Text = "1"
    End Sub
    Private Sub TextRangeEnd_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextRangeEnd.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> Convert.ToChar(Keys.Back) Then
            e.KeyChar = Convert.ToChar(0)
        End If
    End Sub
    Private Sub TextRangeEnd_LostFocus(sender As Object, e As EventArgs) Handles TextRangeEnd.LostFocus
        ' A non-numeric start becomes "1", and a non-numeric end then copies the start.
        CheckPageRange()
    End Sub
    Private Sub TextRangeStart_KeyPress1(sender As Object, e As KeyPressEventArgs) Handles TextRangeStart.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> Convert.ToChar(Keys.Back) Then
            e.KeyChar = Convert.ToChar(0)
        End If
    End Sub
    ''' <summary>
    ''' For example, copies "3", page range 2 to 5 and selection checked with Print gives
    ''' "3,2-5,1|1". With no page range and Preview it gives "3,0,0|0".
    ''' </summary>
    Private Sub MakeResult(ByVal bPrint As Boolean)
        Dim sRet(2) As String
        sRet(PrintOptionType.eCopies) = trimNum(TextCopies.Text, "1")
        sRet(PrintOptionType.ePageRange) = "0"

        If OptionRange_Page.Checked Then
            sRet(PrintOptionType.ePageRange) = trimNum(TextRangeStart.Text, "1") + "-" + trimNum(TextRangeEnd.Text, "1")
        End If
        sRet(PrintOptionType.eSheetRange) = IIf(OptionTarget_Sel.Checked, "1", "0")
        mOptions = Join(sRet, ",")
        mOptions = mOptions + "|" & IIf(bPrint, 1, 0)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns the trimmed text if it is numeric, otherwise sDef; every call here passes "1".
    ''' </summary>
    Private Function trimNum(s As String, Optional ByVal sDef As String = "0") As String
        If IsNumeric(Trim(s)) Then
            trimNum = Trim(s)
        Else
            trimNum = sDef
        End If
    End Function
    ''' <summary>
    ''' Returns True to block printing only when the page range is on, both boxes are numeric and
    ''' end is less than start. In that case it shows a warning and sets start to 0, so start 5 and
    ''' end 2 becomes "0".
    ''' </summary>
    Private Function CheckInput() As Boolean
        If OptionRange_Page.Checked = False Then Exit Function
        If IsNumeric(TextRangeStart.Text) Then
            Dim nStart As Integer
            nStart = CInt(TextRangeStart.Text)
            If IsNumeric(TextRangeEnd.Text) Then
                Dim nEnd As Integer
                nEnd = CInt(TextRangeEnd.Text)
                If nEnd < nStart Then
                    LabelWarning.Text = DpiScaler.LocalizeText("R33211")
                    TextRangeStart.Text = 0
                    CheckInput = True
                End If
            End If
        End If
    End Function
    Private Sub CheckPageRange()
        If Not IsNumeric(Trim(TextRangeStart.Text)) Then
            TextRangeStart.Text = "1"
        End If
        If Not IsNumeric(Trim(TextRangeEnd.Text)) Then
            TextRangeEnd.Text = TextRangeStart.Text
        End If
    End Sub
End Class
End Namespace
