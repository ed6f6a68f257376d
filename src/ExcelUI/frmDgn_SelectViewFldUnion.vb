' A modal dialog that lists the fields of one chosen source table, lets the user check several,
' verifies each against a required expression data type and hands them back as one comma list.
' ShowAndReturn stores its inputs and shows the form. Load connects the expression wrapper, then
' builds the grid columns, the table list and the rows. Changing the table refills the rows, and
' OK builds _fields, which ShowAndReturn copies out once the dialog closes. Fields already named
' in selFlds for a table are left out of the grid.
Option Compare Text
Imports System.Xml

Namespace ExcelUI
Public Class frmDgn_SelectViewFldUnion
    ''' <summary>
    ''' Exp is passed as the column argument to Grid.Text to read back the full syntax of a row.
    ''' </summary>
    Private Enum ViewFieldKind
        Field = 1
        Exp = 2
    End Enum

    Dim _sSourceTables As String = ""
    Dim m_expObj As New cExpressionWrapper
    ''' <summary>
    ''' The key is the part of a syntax before its first dot, and the value is a comma list of names
    ''' after the dot that are already chosen.
    ''' </summary>
    Dim m_selFlds As Dictionary(Of String, String) = New Dictionary(Of String, String)
    Dim m_type As Enum_ExpDataType

    Public Overloads Function ShowAndReturn(ByVal sourceTables As String, _
            ByVal typeRequried As Enum_ExpDataType, _
            ByRef fields As String, _
            ByRef tabName As String, _
            Optional selFlds As Dictionary(Of String, String) = Nothing) As DialogResult
        _sSourceTables = sourceTables
        m_type = typeRequried
        ' With Nothing here, FillArrtGrid filters out no rows.
        m_selFlds = selFlds

        ' This blocks until the form closes, and only the OK handler fills _fields.
        ShowDialog()
        SettingXmlHelper.SaveFormSettingsXml(Me, "", 0)
        ' After Cancel, or after a failed check, this is an empty string.
        fields = _fields

        ' Returns whichever table the combo shows when the dialog closes.
        tabName = cboTabName.ItemData

        Return Me.DialogResult
    End Function


    Private Sub frmDgn_SelectViewFldUnion_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim expOptionExists As CESType_ExpOptionExists
        Try
            SettingXmlHelper.LoadFormSettingsXml(Me, "", 0)

            'check
            m_expObj.Conn(SessionContext.ConnState)
            ' With no source tables the wrapper gets none, and the grid stays empty.
            If _sSourceTables <> "" Then
                m_expObj.setDts(_sSourceTables)
            End If
            ' Every flag is cleared, so the wrapper is told that none of these variable kinds
            ' exist.
            expOptionExists.hasDT_SysVar_Rep = False
            expOptionExists.hasInputVar = False
            expOptionExists.hasSysVar_Rep = False
            expOptionExists.hasSysVar_User = False
            expOptionExists.hasDT_SysVar_Rep = False
            m_expObj.expOptionExists = expOptionExists

            ' Errors recorded by Conn or setDts become an exception and are reported by the Catch
            ' below.
            If m_expObj.ErrNumber <> 0 Then
                Throw (New Exception(m_expObj.ErrDescription))
            End If

            '初始化表
            InitGridArrt()
            InitTabs()
            FillArrtGrid()
            Grid.ChkMultiSelect = True
        Catch ex As Exception
            EchoError(-1, ex.Message, "", True, 0)
        End Try
    End Sub

    Private Sub FillArrtGrid()
        Grid.RowCount = 0
        Dim key As String
        Dim Arrs() As String
        Dim xe As XmlElement
        Dim xDoc As New XmlDocument
        Dim nl As XmlNodeList
        Dim xmlNode As XmlElement
        Dim xmlOptNode As XmlElement = Nothing
        ' This wrapper element gives the "//type" query a root even when no options were loaded.
        xmlOptNode = xDoc.CreateElement("options")
        '先获取所有视图变量
        Dim vOptions As String
        If _sSourceTables <> "" Then
            vOptions = ""
            vOptions = m_expObj.GetOptions_DT(cboTabName.ItemData)
            ' An empty result counts as failure, so the wrapper's error text is raised.
            If vOptions = "" Then
                Throw (New Exception(m_expObj.ErrDescription))
            End If
            xDoc.LoadXml(vOptions)
            If xDoc.DocumentElement IsNot Nothing Then
                xmlOptNode.AppendChild(xDoc.DocumentElement)
            End If
        End If

        ' Each child of a type element is one field. For example, syntax "Orders.Qty" with
        ' m_selFlds("Orders") = "Qty,Price" is skipped.
        nl = xmlOptNode.SelectNodes("//type")
        For Each xmlNode In nl
            For Each xe In xmlNode.ChildNodes
                key = xe.GetAttribute("syntax")
                Arrs = key.Split(".")
                If m_selFlds IsNot Nothing Then
                    If m_selFlds.ContainsKey(Arrs(0)) Then
                        If ItemExists(Arrs(1), m_selFlds(Arrs(0)), ",") Then
                            Continue For
                        End If
                    End If
                End If
                Grid.RowCount += 1
                ' The first column shows the name after the dot, and the hidden column keeps the
                ' full syntax.
                Grid.SetRow(Grid.RowCount - 1, Arrs(1), xe.GetAttribute("syntax"))
            Next
        Next
    End Sub


    
    Private Sub InitTabs()
        Dim Arrs() As String
        Dim Arr As String
        If _sSourceTables <> "" Then
            ' Each comma-separated table is both the text and the data of its combo item.
            Arrs = _sSourceTables.Split(",")
            For Each Arr In Arrs
                cboTabName.AddItem(Arr, Arr, True)
            Next
            cboTabName.SelectedIndex = 0
        End If
    End Sub

    Private Sub InitGridArrt()
        Grid.ClearCols()
        Grid.AddCol(DpiScaler.LocalizeText("60911", "字段名"), "200", ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Protected, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        ' Width 0 hides this column, which holds the syntax used by OK.
        Grid.AddCol("Exp", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Protected, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        SearchBox.Grid = Grid
    End Sub

   
    Private Sub btnCancel_Click(sender As Object, e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Dim _fields As String = ""
    Private Sub btnOk_Click(sender As Object, e As System.EventArgs) Handles OkButton.Click
        Dim sMsg As String = ""
        Dim IsBuffer As Boolean = False
        Dim ioType As Integer = 0
        ' Cleared first so a failed check leaves nothing to return.
        _fields = ""
   
        For n As Integer = 0 To Grid.RowCount - 1
            If Grid.Checked(n) = True Then
                ' Verify checks the syntax against the required type and returns the field's
                ' ioType through its ByRef argument.
                If Me.m_expObj.Verify(Me.m_type, Grid.Text(n, ViewFieldKind.Exp), sMsg, IsBuffer, ioType) = False Then
                    EchoMsg(Me.m_expObj.ErrDescription)
                    _fields = ""
                    Exit Sub
                End If
                ' Each entry is the syntax, "@" and ioType, joined to the list with commas.
                AppItemToList(Grid.Text(n, ViewFieldKind.Exp) & "@" & ioType, _fields, ",", False)
            End If
        Next
       

        ' Setting DialogResult on a modal form closes it and returns control to ShowAndReturn.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cboTabName_SelectedIndexChanged(p_sender As Object, p_e As System.EventArgs) Handles cboTabName.SelectedIndexChanged
        ' Reloads the rows from the newly selected table's options.
        FillArrtGrid()
    End Sub
End Class
End Namespace
