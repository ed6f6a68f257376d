' A modal dialog that lists the fields of the given comma-separated tables in a multi-select grid
' and returns the checked ones as one encoded string. On load it connects the expression helper
' and fetches each table's options XML, adding one grid row per child of every "type" element.
' When OK is clicked, each checked field is verified against the required data type before the
' fields are joined. ShowAndReturn sets the table list and type before ShowDialog fires Load, then
' copies m_Select out after the dialog closes.
Option Compare Text
Namespace ObtaTor
Public Class frmDgn_SelectViewFld
    Inherits BaseDialogForm

    ''' <summary>
    ''' Column indexes used with Grid.Text. Exp holds each row's full syntax, which is what
    ''' verification and the result use.
    ''' </summary>
    Private Enum GridCol As Integer
        Table = 1
        Fld = 2
        Exp = 3
    End Enum

    Public Event AfterGridLoad(ByVal grid As ControlLibrary.MyGrid)

    Dim m_sourceTables As String = ""
    Dim m_Exp As cExpressionWrapper = New cExpressionWrapper
    Dim m_Select As String = ""
    Dim m_TypeRequired As Enum_ExpDataType

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' fields gets m_Select after the dialog closes. It is empty unless OK verified every checked
    ''' row. Form settings are saved whatever the result.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByVal sourceTables As String, ByVal typeRequried As Enum_ExpDataType, ByRef fields As String) As System.Windows.Forms.DialogResult
        m_sourceTables = sourceTables
        m_TypeRequired = typeRequried
        Me.ShowDialog()
        SettingXmlHelper.SaveFormSettingsXml(Me, "", 0)
        fields = m_Select
        Return Me.DialogResult
    End Function

    Private Sub frmDgn_SelectViewFld_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            SettingXmlHelper.LoadFormSettingsXml(Me, "", 0)
            initgrid()
            m_Exp.Conn(SessionContext.ConnState)
            If Not String.IsNullOrEmpty(m_sourceTables) Then
                m_Exp.setDts(m_sourceTables)
            End If

            Dim option1 As CESType_ExpOptionExists
            option1.hasDT_SysVar_Rep = False
            option1.hasInputVar = False
            option1.hasSysVar_Rep = False
            option1.hasSysVar_User = False
            option1.hasDT_SysVar_Rep = False
            m_Exp.expOptionExists = option1
            If m_Exp.ErrNumber <> 0 Then Throw New Exception(m_Exp.ErrDescription)
            Dim xmlDoc As New System.Xml.XmlDocument()
            Dim body As System.Xml.XmlElement = Nothing
            body = xmlDoc.CreateElement("options")

            Dim types As System.Xml.XmlNodeList
            If Not String.IsNullOrEmpty(m_sourceTables) Then
                Dim s As String = ""
                ' Each table is fetched on its own. An empty result aborts the whole load, and the
                ' catch reports it.
                For Each tbstr As String In m_sourceTables.Split(","c)
                    s = m_Exp.GetOptions_DT(tbstr)
                    If String.IsNullOrEmpty(s) Then Throw New Exception(m_Exp.ErrDescription)
                    xmlDoc.LoadXml(s)
                    If xmlDoc.DocumentElement IsNot Nothing Then body.AppendChild(xmlDoc.DocumentElement)
                Next

            End If

            types = body.SelectNodes("//type")
            For Each typeX As System.Xml.XmlElement In types
                For Each rowX As System.Xml.XmlElement In typeX.ChildNodes
                    Grid.RowCount = Grid.RowCount + 1
                    ' Syntax is split on the dot into table and field, so "orders.amount" fills
                    ' Table "orders" and Fld "amount".
                    Dim str2 As String() = rowX.GetAttribute("syntax").Split("."c)
                    Grid.SetRow(Grid.RowCount - 1, str2(0), str2(1), rowX.GetAttribute("syntax"))
                Next
            Next
            Grid.ChkMultiSelect = True
            RaiseEvent AfterGridLoad(Grid)
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, "", True, 0)
        End Try

    End Sub

    Private Sub initgrid()
        Grid.AddCol("数据表", "100")
        Grid.AddCol("字段", "200")
        ' With zero width the Exp column stays out of view but still holds the full syntax.
        Grid.AddCol("Exp", 0)
        SearchBox.Grid = Grid
    End Sub

    ''' <summary>
    ''' Closing a modal form without setting DialogResult makes ShowDialog return Cancel.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click

        Dim t As String = ""
        m_Select = ""
        Dim isConv As Boolean = False
        Dim conversionopt As Integer = 0

        ' Each entry is syntax@conversionopt, so a checked "orders.amount" with option 0 becomes
        ' "orders.amount@0", and entries are comma-joined. The first failed Verify shows its
        ' error, clears m_Select and returns without setting DialogResult, so the dialog stays
        ' open.
        For idx As Integer = 0 To Grid.RowCount - 1
            If Grid.Checked(idx) Then
                If Not m_Exp.Verify(m_TypeRequired, Grid.Text(idx, GridCol.Exp), t, isConv, conversionopt) Then
                    ErrorControl.EchoMsg(m_Exp.ErrDescription)
                    m_Select = ""
                    Return
                End If
                PubFunc.AppItemToList(Grid.Text(idx, GridCol.Exp) & "@" & conversionopt, m_Select, ",", False)
            End If
        Next
        ' Setting DialogResult closes the modal dialog, which lets ShowAndReturn continue.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
End Namespace
