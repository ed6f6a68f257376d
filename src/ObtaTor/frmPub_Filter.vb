' A dialog that lets the user choose a comparison operator and a value, and returns the choice as
' a one-element XML string. ShowAndReturn stores the caller's existing string, shows the form
' modally, and copies the result back only on OK. The Load handler fills the operator list first,
' then parses the stored string into the controls. cmdOK_Click builds a new "cond" element with
' op, op1 and v attributes.
Option Compare Text

Namespace ObtaTor
'
'--------------------------------------------------------
' 窗体逻辑代码。
'--------------------------------------------------------
Public Class frmPub_Filter
    Inherits BaseDialogForm

    ' 返回的描述字符串
    Dim m_strRet As String

    '************************************************************
    '* Name： cmdCancel_Click
    '*
    '* Desc： Cancel按钮，关闭返回Cancel.
    '*
    '* Rec： 所有参数。
    '*
    '* Ret： 无。
    '************************************************************
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    '************************************************************
    '* Name： cmdOK_Click
    '*
    '* Desc： OK按钮事件，关闭窗口
    '*
    '* Rec： sender,事件参数
    '*
    '* Ret： 无
    '************************************************************
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click

        Try
            Dim op As Integer
            Dim myDoc As New Xml.XmlDocument
            Dim cond As Xml.XmlElement
            cond = myDoc.CreateElement("cond")
            Dim op1name As String = ""
            op = cboOp.ItemData
            ' Operators numbered up to BegIn use the combo's displayed text as op1. NotNull and
            ' IsNull get fixed text. Any other value leaves op1 empty.
            If op <= CESEnum_CompOp.BegIn Then
                op1name = cboOp.Text
            ElseIf op = CESEnum_CompOp.NotNull Then
                op1name = "is not null"
            ElseIf op = CESEnum_CompOp.IsNull Then
                op1name = "is null"
            End If
            cond.SetAttribute("op", op)
            cond.SetAttribute("op1", op1name)
            ' The typed value goes through ClearSpecChar before it is stored in the v attribute.
            cond.SetAttribute("v", ClearSpecChar(Me.txtFilter.Text))
            m_strRet = cond.OuterXml
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try

    End Sub

    ''' <summary>
    ''' filter is both input and output. If the dialog is cancelled or closed without OK, the
    ''' caller's string is left exactly as it was passed in.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByVal title As String, ByRef filter As String) As Windows.Forms.DialogResult
        Me.Text = title
        m_strRet = filter
        Me.ShowDialog()
        Dim ret As Windows.Forms.DialogResult = Me.DialogResult
        If ret = Windows.Forms.DialogResult.OK Then
            filter = m_strRet
        End If
        ShowAndReturn = ret
    End Function

    Private Sub frmPub_Filter_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        init()
        InitValue()
    End Sub

    Private Sub init()
        Dim i As Integer
        ' Adds every operator from Eq through IsNull except BegInHasMark and Null, each labelled
        ' by DataFilterFunc.CompareOpText. Eq is selected by default until InitValue overrides it.
        For i = CESEnum_CompOp.Eq To CESEnum_CompOp.IsNull
            If i = CESEnum_CompOp.BegInHasMark Or i = CESEnum_CompOp.Null Then
                Continue For
            End If
            cboOp.AddItem(i, DataFilterFunc.CompareOpText(i), True)
        Next
        cboOp.ItemData = CESEnum_CompOp.Eq
    End Sub

    Private Sub InitValue()
        ' With no incoming string, the defaults set by init stay in place.
        If String.IsNullOrEmpty(m_strRet) Then
            Exit Sub
        End If
        Dim myDoc As New Xml.XmlDocument
        Dim cond As Xml.XmlElement
        ' Malformed XML makes LoadXml throw, and this method does not catch it.
        myDoc.LoadXml(m_strRet)
        cond = myDoc.DocumentElement
        ' The operator is set before the text. If setting ItemData raises SelectedIndexChanged,
        ' that handler clears txtFilter, so assigning the value afterwards keeps it.
        Me.cboOp.ItemData = getNodeAttr(cond, "op", CESEnum_CompOp.Eq)
        Me.txtFilter.Text = getNodeAttr(cond, "v", "")
        myDoc = Nothing
    End Sub

    Private Sub cboOp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOp.SelectedIndexChanged
        ' Changing the operator discards the old value. The value box is enabled only for
        ' operators up to BegIn, the same range that uses the combo text at cmdOK_Click, so null
        ' tests carry no value.
        Me.txtFilter.Text = ""
        Me.txtFilter.Enabled = Me.cboOp.ItemData <= CESEnum_CompOp.BegIn
    End Sub
End Class
End Namespace
