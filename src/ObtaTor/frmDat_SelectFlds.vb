' A modal dialog that lets the user tick which fields to show and returns the ticked fields as
' XML. ShowAndReturn stores the available tables XML, the filter type and the previous selection,
' then opens the form. On load, the grid columns are built and the previous selection is parsed.
' The grid is then filled with fixed rows for the filter type, followed by one row per field in
' the tables XML, with fields found in the previous selection already ticked. OK writes the ticked
' rows to a Fields XML string, and ShowAndReturn hands it back only when the result is OK.
Option Explicit On
Imports ControlLibrary.MyGrid
Namespace ObtaTor
''' <summary>
''' 选择要展示的数据项
''' </summary>
Public Class frmDat_SelectFlds
    ''' <summary>
    ''' Values run from 1 to 6, the same column indexes that GetFldStr reads as literals.
    ''' </summary>
    Private Enum FieldColumn
        TabName = 1
        ColName
        RttId
        RtfId
        FType
        DataType
    End Enum
    Private _tabsXml As String '存储的表
    Private _fType As CesEnum_FilterType '表数据类型
    Private _fldsXml As String  '已选字段信息
#Region "初始化"
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region
#Region "显示用户窗体"
    ''' <summary>
    ''' 显示用户窗体
    ''' </summary>
    ''' <param name="tabsXml">选择的表和字段</param>
    ''' <param name="filterType">根据filterType显示</param>
    Public Overloads Function ShowAndReturn(ByVal tabsXml As String, _
                                 ByVal filterType As CesEnum_FilterType, _
                                 ByRef fldsXml As String) As DialogResult
        ' Values are kept in fields because the Load handler reads them while ShowDialog is
        ' running.
        _tabsXml = tabsXml
        _fType = filterType
        _fldsXml = fldsXml

        '--------------------------------------------------------------
        '【显示设置窗体】
        '--------------------------------------------------------------
        Me.ShowDialog()

        ' The button handlers set this value, and closing the modal form any other way yields
        ' Cancel.
        ShowAndReturn = Me.DialogResult

        '【如果是保存执行到这里，则要及时保存在外面定义的参数，以便其它函数使用】
        If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
            ' fldsXml is ByRef, so the caller's string is replaced only on OK; otherwise it keeps
            ' what was passed in.
            fldsXml = _fldsXml
        End If
    End Function
#End Region
#Region "加载窗体"
    Private Sub frmDat_SelectFlds_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Columns must exist before rows are set, and LoadSelectFld must run before LoadData
        ' because IsChecked reads the element that LoadSelectFld stores.
        LoadCols()
        LoadSelectFld()

        LoadData()
    End Sub
#End Region
#Region "加载列信息"
    ''' <summary>
    ''' 加载列信息
    ''' </summary>
    Private Sub LoadCols()
        With grd
            .ClearCols()
            ' The order of these AddCol calls fixes the column positions that SetRow fills and
            ' that GetFldStr reads back as Text(row, 1) through Text(row, 6).
            .AddCol(LocalizeText(27509), 200, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(LocalizeText(27510), 200, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("rttId", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("rtfId", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("type", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("dataType", 0, 0, 0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        End With
    End Sub
#End Region
#Region "加载数据"
    ''' <summary>
    ''' 加载数据
    ''' </summary>
    Private Sub LoadData()
        ' Fixed rows come first: CesTodo gives 4 rows, CesDone 6 and CesTmp 9, and any other value
        ' adds none; the XML rows are then appended after them.
        Select Case _fType
            Case CesEnum_FilterType.CesTodo
                LoadDataForRt(False)
            Case CesEnum_FilterType.CesDone
                LoadDataForRt(True)
            Case CesEnum_FilterType.CesTmp
                LoadDataForRt2()
        End Select

        ' The length is used as a condition, so a non-zero length counts as true and an empty
        ' string skips parsing.
        If _tabsXml.Length Then
            Dim xdoc As New System.Xml.XmlDocument()
            xdoc.LoadXml(_tabsXml)

            If Not xdoc Is Nothing Then
                Dim rootEl As System.Xml.XmlElement = xdoc.DocumentElement()
                If rootEl.ChildNodes.Count Then

                    Dim tabId As String
                    Dim colName As String
                    '循环

                    With grd
                        Dim el, el_fld As System.Xml.XmlElement
                        ' Each child of the root is a table carrying name and id attributes, and
                        ' each of its children is a field carrying id, name and dataType. For
                        ' example, 3 fields after CesTodo's 4 fixed rows become rows 4 to 6.
                        For Each el In rootEl.ChildNodes
                            colName = el.GetAttribute("name")
                            tabId = el.GetAttribute("id")
                            For Each el_fld In el.ChildNodes
                                '添加一行
                                .RowCount += 1
                                ' CInt throws if a field id is not numeric, and Load has no
                                ' handler for that. The type column is always 0 for rows that come
                                ' from XML.
                                .SetRow(.RowCount - 1, _
                                        IsChecked(CInt(el_fld.GetAttribute("id"))), _
                                        colName, _
                                        el_fld.GetAttribute("name"), _
                                        tabId, _
                                        el_fld.GetAttribute("id"), _
                                        0, _
                                        el_fld.GetAttribute("dataType"))
                            Next
                        Next
                    End With
                End If
            End If
        End If
        ' Column 1 holds the table name passed to SetRow.
        grd.AutoResizeColumn(1)
    End Sub
    ''' <summary>
    ''' Root element of the previous selection, or Nothing when no selection was passed in.
    ''' </summary>
    Private m_xmlElem_selFlds As System.Xml.XmlElement
    Private Sub LoadSelectFld()
        ' Nothing or an empty string means no row starts ticked.
        If String.IsNullOrEmpty(_fldsXml) Then
            m_xmlElem_selFlds = Nothing
            Exit Sub
        End If
        '已选择字段
        Dim xmlDoc As New System.Xml.XmlDocument()
        xmlDoc.LoadXml(_fldsXml)
        ' The document's first child is taken as the root, which matches the single Fields element
        ' that GetFldStr produces.
        m_xmlElem_selFlds = CType(xmlDoc.ChildNodes.Item(0), System.Xml.XmlElement)
    End Sub
    ''' <summary>
    ''' 是否存在于,已选字段中
    ''' </summary>
    Private Function IsChecked(ByVal rtfid As Integer) As Boolean
        If m_xmlElem_selFlds Is Nothing Then Return False
        ' The XPath compares the attribute as text, so rtfid 12 looks for Field[@rtfId ='12']
        ' among the direct children.
        Dim rt As System.Xml.XmlElement = CType(m_xmlElem_selFlds.SelectSingleNode("Field[@rtfId ='" & rtfid & "']"), System.Xml.XmlElement)

        Return Not (rt Is Nothing)
    End Function
    ''' <summary>
    ''' 加入临时
    ''' </summary>
    Private Sub LoadDataForRt2()
        ' Every fixed row shares this localized label in the table-name column.
        Dim deptStr As String = LocalizeText(25704)

        With grd
            ' The nine rows carry table id "1", their key as rtfId, type 1 and dataType 2, except
            ' fillDate, printTime and lstFillDate, which carry dataType 3. These rows are always
            ' added unticked, whatever the previous selection.
            .RowCount = 9
            .SetRow(0, _
           False, deptStr, _
           DataFilterFunc.ResolveFilterLabel("lockstate"), _
            "1", _
            "lockstate", _
            1, 2)

            .SetRow(1, _
           False, deptStr, _
           DataFilterFunc.ResolveFilterLabel("lstFillerName"), _
            "1", _
            "lstFillerName", _
            1, 2)
            .SetRow(2, _
           False, deptStr, _
           DataFilterFunc.ResolveFilterLabel("fillDate"), _
            "1", _
            "fillDate", _
            1, 3)
            .SetRow(3, _
           False, deptStr, _
           DataFilterFunc.ResolveFilterLabel("FillUserName"), _
            "1", _
            "FillUserName", _
            1, 2)

            .SetRow(4, _
           False, deptStr, _
           DataFilterFunc.ResolveFilterLabel("FillDeptName"), _
            "1", _
            "FillDeptName", _
            1, 2)

            .SetRow(5, _
             False, deptStr, _
             DataFilterFunc.ResolveFilterLabel("rcDesc"), _
              "1", _
              "rcDesc", _
              1, 2)

            .SetRow(6, _
           False, deptStr, _
           DataFilterFunc.ResolveFilterLabel("printTime"), _
            "1", _
            "printTime", _
            1, 3)


            .SetRow(7, _
           False, deptStr, _
           DataFilterFunc.ResolveFilterLabel("lstFillDate"), _
            "1", _
            "lstFillDate", _
            1, 3)
            .SetRow(8, _
          False, deptStr, _
          DataFilterFunc.ResolveFilterLabel("replacerName_lstFill"), _
           "1", _
           "replacerName_lstFill", _
           1, 2)
        End With
    End Sub
    ''' <summary>
    ''' 加入完成
    ''' </summary>
    Private Sub LoadDataForRt([done] As Boolean)
        Dim deptStr As String = LocalizeText(25704)

        With grd
            ' The base four rows carry table id "2" and type 2, and CreDate and dlDate carry
            ' dataType 3.
            .RowCount = 4
            .SetRow(0, _
                   False, deptStr, _
                    DataFilterFunc.ResolveFilterLabel("CreByName"), _
                    "2", _
                    "CreByName", _
                    2, 2)
            .SetRow(1, _
                   False, deptStr, _
                   DataFilterFunc.ResolveFilterLabel("CreDate"), _
                "2", _
                   "CreDate", _
                   2, 3)
           
            .SetRow(2, _
                 False, deptStr, _
                  DataFilterFunc.ResolveFilterLabel("wiDesc"), _
                  "2", _
                  "wiDesc", _
                  2, 2)
            .SetRow(3, _
                   False, deptStr, _
                 DataFilterFunc.ResolveFilterLabel("dlDate"), _
                 "2", _
                 "dlDate", _
                 2, 3)
            If done Then
                ' RowCount is raised to 6 before rows 4 and 5 are set, so those indexes exist.
                .RowCount = 6
                .SetRow(4, _
                   False, deptStr, _
                     DataFilterFunc.ResolveFilterLabel("ComDate"), _
                    "2", _
                     "ComDate", _
                     2, 3)

                .SetRow(5, _
                   False, deptStr, _
                 DataFilterFunc.ResolveFilterLabel("ComByName_A"), _
                 "2", _
                 "ComByName_A", _
                 2, 2)

            End If

        End With
    End Sub
#End Region

#Region "按钮单击"
    ''' <summary>
    ''' 取消
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' _fldsXml is left as it was, and ShowAndReturn does not copy it back.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' 确定
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim str As String = ""
        ' On failure the dialog stays open, because the error has already been reported in
        ' GetFldStr.
        If Not GetFldStr(str) Then
            Exit Sub
        End If
        _fldsXml = str

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' 获取选择的字段信息
    ''' </summary>
    Private Function GetFldStr(ByRef fldsStr As String) As Boolean
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim el_root As System.Xml.XmlElement
        Dim el As System.Xml.XmlElement

        ' Any runtime error jumps to EH, which returns False, reports the error and resumes at
        ' Done.
        On Error GoTo EH

        GetFldStr = False
        el_root = xmlDoc.CreateElement("Fields")
        ' Rows are written in grid order, fixed rows first, and ticked rows from both sources are
        ' included.
        For riIndex As Integer = 0 To grd.RowCount - 1
            If grd.Checked(riIndex) Then
                el = xmlDoc.CreateElement("Field")

                el_root.AppendChild(el)

                el.SetAttribute("rtTName", grd.Text(riIndex, 1))
                el.SetAttribute("rtfName", grd.Text(riIndex, 2))
                el.SetAttribute("rttId", grd.Text(riIndex, 3))

                ' On reopening, IsChecked matches this value against numeric field ids, so a saved
                ' rtfId equal to a field's id brings its tick back.
                el.SetAttribute("rtfId", grd.Text(riIndex, 4))

                el.SetAttribute("type", grd.Text(riIndex, 5))
                el.SetAttribute("dataType", grd.Text(riIndex, 6))

            End If
        Next

        ' With no ticked rows the result is an empty string, which LoadSelectFld treats as having
        ' no previous selection.
        If el_root.HasChildNodes Then
            fldsStr = el_root.OuterXml
        Else
            fldsStr = ""
        End If

        GetFldStr = True

Done:
        ' These steps only drop the local references; the built XML has already been copied into
        ' fldsStr as a string.
        If Not el_root Is Nothing Then
            el_root = Nothing
        End If

        If Not el Is Nothing Then
            el = Nothing
        End If

        Exit Function
EH:
        GetFldStr = False
        EchoError(Err.Number, Err.Description, Err.Source, True, 0)
        ' Resume Done clears the error state and runs the same exit path that a successful call
        ' takes.
        Resume Done
    End Function

#End Region


End Class
End Namespace
