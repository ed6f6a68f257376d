' Two modal dialogs let the user edit a text template and insert placeholders of the form
' <parent.child>, picked from a tree of system variable names and table fields. In each dialog,
' ShowAndReturn copies its arguments into fields, the Load handler builds the tree from those
' fields and fills the text box, double-clicking a leaf inserts a placeholder, and OK copies the
' box text back. The caller's desc changes only when the dialog closes with OK. Option Compare
' Text makes the = comparisons below, such as the "T" prefix test, case-insensitive.
Option Compare Text
Imports CLDBCommon_x64
Imports ESCore3_x64
Namespace ObtaTor
Partial Public Class frmDgn_CustomNotice
    Dim mNewLine As Boolean
    Dim mWftFlds As WorkflowFields
    Dim mSysVarNames() As String
    Dim mDesc As String
    Dim mNoticeType As CESEnum_wftNoticeType
#Region "通知|自定义信息模板|标记|摘要|..."
    ''' <summary>
    ''' The fields must be set before ShowDialog because the Load handler reads them. sysVarNames is
    ''' passed ByRef but is only read.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByVal noticeType As CESEnum_wftNoticeType, ByVal hasNewLine As Boolean, ByVal descTitle As String, _
                                  ByVal wftFlds As WorkflowFields, ByRef sysVarNames() As String, ByRef desc As String) As Boolean
        mNewLine = hasNewLine
        mNoticeType = noticeType
        mWftFlds = wftFlds
        mSysVarNames = sysVarNames
        mDesc = desc
        Me.Label2.Text = descTitle

        Me.ShowDialog()
        ' Cancel sets No rather than Cancel, and closing the window sets neither, so every result
        ' other than OK is treated as a refusal.
        Dim l_Ret As Boolean = Me.DialogResult.Equals(DialogResult.OK)
        If l_Ret Then desc = mDesc
        Return l_Ret
    End Function
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub
    Private Sub CmdOk_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        mDesc = Me.DescBox.Text
        If Not mNewLine Then
            ' Only CR LF pairs are removed here, so a lone line feed in the text would survive.
            mDesc = Replace(mDesc, vbNewLine, "")
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmDgn_CustomNotice_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The title suffix text id is offset by the notice type value, e.g. type 3 reads text
        ' 34968.
        Me.Text = Me.Text & "---" & DpiScaler.LocalizeText(34965 + mNoticeType)
        Dim l_Clr As System.Drawing.Color
        Me.Tree.AddNode("S0", DpiScaler.LocalizeText(34954), "", "", True, False, False, False, l_Clr, -1)
        Dim I As Integer
        ' Index 0 of the names array is never shown, because the loop starts at 1.
        Dim N As Integer = UBound(mSysVarNames)
        ' For every type except 3, the last three names are dropped. For example, a UBound of 10
        ' yields nodes S1 to S7.
        If Not mNoticeType = 3 Then '默认的工作流会签和重定向邮件中,取消后面的最多3个..
            N = N - 3
        End If
        For I = 1 To N
            Me.Tree.AddNode("S" & I, mSysVarNames(I), "S0", "", "", False, False, False, l_Clr, -1)
        Next
        Dim l_RttId As Integer = 0
        Dim l_WftFld As CESType_wftFld
        ' A table node is added only when RttId differs from that of the previous simple field.
        ' Each table's fields therefore group under one node only if they come consecutively.
        For I = 0 To mWftFlds.Count - 1
            l_WftFld = mWftFlds.Item(I)
            With l_WftFld
                If .Style = CESEnum_TabStyle.simple Then
                    If Not .RttId = l_RttId Then
                        Me.Tree.AddNode("T" & .RttId, .DtName, "", "", True, False, False, False, l_Clr, -1)
                        l_RttId = .RttId
                    End If
                    Me.Tree.AddNode("F" & .RtfId, .RtfName, "T" & l_RttId, "", "", False, False, False, l_Clr, -1)
                End If
            End With
        Next
        Me.DescBox.Text = mDesc
    End Sub
    Private Sub tv_DoubleClick(sender As Object, e As EventArgs) Handles Tree.DoubleClick
        ' Node keys are S0 for the variable root, S<n> for variables, T<id> for tables and F<id>
        ' for fields. Roots are skipped, so only leaves insert text, prefixed by their parent's
        ' text, e.g. field Amount under Orders gives <Orders.Amount>.
        Dim l_Name As String = Me.Tree.CurrentNode.Name
        If l_Name = "S0" Or Strings.Left(l_Name, 1) = "T" Then Exit Sub
        Dim l_Str As String = "<" & Me.Tree.CurrentNode.Parent.Text & "." & Me.Tree.CurrentNode.Text & ">"
        ' With no selection, an empty box gets the placeholder alone. A caret at 0 puts it before
        ' the text followed by a space. A caret at the end appends a space and then the
        ' placeholder. Otherwise the text is split at the caret: "abcd" with the caret at 2
        ' becomes "ab<X.Y> cd", and the caret lands right after the placeholder.
        If Me.DescBox.SelectionLength = 0 Then
            Dim l_Pos As Integer = Me.DescBox.SelectionStart
            Dim l_OldStr As String = Me.DescBox.Text
            If l_OldStr = "" Then
                Me.DescBox.Text = Trim(l_Str)
                Me.DescBox.SelectionStart = Len(Trim(l_Str))
            Else
                If l_Pos = 0 Then
                    Me.DescBox.Text = Trim(l_Str) & " " & l_OldStr
                Else
                    If l_Pos = Len(l_OldStr) Then
                        Me.DescBox.Text = l_OldStr & " " & Trim(l_Str)
                        Me.DescBox.SelectionStart = Len(Me.DescBox.Text)
                    Else
                        Me.DescBox.Text = Mid(l_OldStr, 1, l_Pos) & Trim(l_Str) & " " & Mid(l_OldStr, l_Pos + 1)
                        Me.DescBox.SelectionStart = l_Pos + Len(Trim(l_Str))
                    End If
                End If
            End If
        Else
            ' A selection is replaced by the placeholder with no space added.
            Me.DescBox.SelectedText = Trim(l_Str)
        End If
    End Sub
#End Region

End Class

Partial Public Class frmDgn_CustomWaterMarking
    Dim mNewLine As Boolean
    Dim mRtts As ESRtTables
    Dim mSysVarNames() As String
    Dim mDesc As String
#Region "通知|自定义信息模板|标记|摘要|..."
    ''' <summary>
    ''' The contract matches the notice dialog, but the fields come from a table collection and the
    ''' description label is left unchanged.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByVal hasNewLine As Boolean, ByVal rtts As ESRtTables, ByRef sysVarNames() As String, ByRef desc As String) As Boolean
        mNewLine = hasNewLine
        mRtts = rtts
        mSysVarNames = sysVarNames
        mDesc = desc
        Me.ShowDialog()
        Dim l_Ret As Boolean = Me.DialogResult.Equals(DialogResult.OK)
        If l_Ret Then desc = mDesc
        Return l_Ret
    End Function
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub
    Private Sub CmdOk_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        mDesc = Me.DescBox.Text
        If Not mNewLine Then
            mDesc = Replace(mDesc, vbNewLine, "")
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmDgn_CustomNotice_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call Me.DrawTree()
        Me.DescBox.Text = mDesc
    End Sub
    ''' <summary>
    ''' Unlike the notice dialog, every name from index 1 to UBound is listed, and the table part is
    ''' skipped when no collection was given.
    ''' </summary>
    Private Sub DrawTree()
        Dim l_Clr As System.Drawing.Color
        Me.Tree.AddNode("S0", DpiScaler.LocalizeText(34954), "", "", True, False, False, False, l_Clr, -1)
        Dim I As Integer
        For I = 1 To UBound(mSysVarNames)
            Me.Tree.AddNode("S" & I, mSysVarNames(I), "S0", "", "", False, False, False, l_Clr, -1)
        Next
        If Not mRtts Is Nothing Then
            For Each l_Rtt As ESRtTable In mRtts
                If l_Rtt.Style = CESEnum_TabStyle.simple Then
                    ' Each table shows its alias when one is set and its name otherwise; fields
                    ' follow the same rule.
                    Me.Tree.AddNode("T" & l_Rtt.Id, IIf(String.IsNullOrEmpty(l_Rtt.Alias), l_Rtt.Name, l_Rtt.Alias), "", "", True, False, False, False, l_Clr, -1)
                    For Each l_Rtf As ESRtField In l_Rtt.Fields
                        Me.Tree.AddNode("F" & l_Rtf.Id, IIf(String.IsNullOrEmpty(l_Rtf.Alias), l_Rtf.Name, l_Rtf.Alias), "T" & l_Rtt.Id, "", "", False, False, False, l_Clr, -1)
                    Next
                End If
            Next
        End If
    End Sub
    Private Sub tv_DoubleClick(sender As Object, e As EventArgs) Handles Tree.DoubleClick
        Dim l_Name As String = Me.Tree.CurrentNode.Name
        ' Insertion here follows the same rules as in the notice dialog above.
        If l_Name = "S0" Or Strings.Left(l_Name, 1) = "T" Then Exit Sub
        Dim l_Str As String = "<" & Me.Tree.CurrentNode.Parent.Text & "." & Me.Tree.CurrentNode.Text & ">"
        If Me.DescBox.SelectionLength = 0 Then
            Dim l_Pos As Integer = Me.DescBox.SelectionStart
            Dim l_OldStr As String = Me.DescBox.Text
            If l_OldStr = "" Then
                Me.DescBox.Text = Trim(l_Str)
                Me.DescBox.SelectionStart = Len(Trim(l_Str))
            Else
                If l_Pos = 0 Then
                    Me.DescBox.Text = Trim(l_Str) & " " & l_OldStr
                Else
                    If l_Pos = Len(l_OldStr) Then
                        Me.DescBox.Text = l_OldStr & " " & Trim(l_Str)
                        Me.DescBox.SelectionStart = Len(Me.DescBox.Text)
                    Else
                        Me.DescBox.Text = Mid(l_OldStr, 1, l_Pos) & Trim(l_Str) & " " & Mid(l_OldStr, l_Pos + 1)
                        Me.DescBox.SelectionStart = l_Pos + Len(Trim(l_Str))
                    End If
                End If
            End If
        Else
            Me.DescBox.SelectedText = Trim(l_Str)
        End If
    End Sub
#End Region

End Class
End Namespace
