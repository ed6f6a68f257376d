Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 网格控件（DataGridView）。列编号规则：Text、SetRow、FindRow、CellReadonly、ImageValue、
    ''' EditedFormattedValue 等以 0 为勾选列（ChkMultiSelect 打开时才有），AddCol 加入的列从 1 起编号；
    ''' Rows.Add 与 Cells() 用 DataGridView 的原始位置，ColumnIndex / RealColumnIndex 在两者间换算。
    ''' </summary>
    Public Class MyGrid
        Inherits DataGridView

        ''' <summary>列的编辑样式；同一样式的各个名称取同一个值。</summary>
        Public Enum CESEnum_GridColEditStyle
            ''' <summary>只读文本</summary>
            None = 0
            CESEnum_GridEditStyle_none = 0
            geReadOnly = 0
            ceeReadOnly = 0
            EditStyle_Lab = 0
            EditStyle_None = 0
            esgEdtNone = 0
            READ_ONLY = 0
            GSEdit_textRO = 0
            ecNone = 0
            cplReadOnly = 0
            DgvEdt_None = 0
            noEditable = 0
            esLabel = 0
            [ReadOnly] = 0
            NoEdit = 0
            GridNoEdit = 0
            geNone = 0
            egcReadOnly = 0
            eReadTxt = 0
            S_ReadOnly = 0
            [Protected] = 0
            CES_ReadOnly = 0
            esNone = 0
            eGridEditNone = 0
            [STATIC] = 0
            Lable = 1
            AutoHeight = 0
            ESC_Normal = 0
            OcxText = 0
            Normal = 0
            ''' <summary>可编辑文本</summary>
            TextBox = 1
            Txt = 1
            Text = 1
            Edit = 1
            EditBox = 1
            esgcText = 1
            EditText = 1
            esTextBox = 1
            esEdit = 3
            ceeAllowNull = 1
            editable = 1
            ecEditable = 1
            GSEdit_textEdit = 1
            EditStyle_Txt = 1
            ESC_Textbox = 1
            DgvEdt_Txt = 1
            Input = 1
            SingleCellEdit = 1
            S_String = 1
            geCustom = 1
            EArrowEdit = 1
            ''' <summary>文本；窗体在编辑面板里自加选取按钮（PageSetupDialog）</summary>
            geFile = 1
            ''' <summary>文本列，行的勾选在勾选列（frmAdm_StdDropdown 的值列：SetRow(i, False, 值)、Text(i, 1)）</summary>
            esgCheckBox = 1
            ''' <summary>勾选框</summary>
            CheckBox = 2
            esCheck = 2
            CESEnum_GridEditStyle_checkbox_un = 2
            CES_CheckBox = 2
            GSEdit_check = 2
            Chk = 2
            CHECK_BOX = 2
            EditCheckbox = 2
            eGridEditCheckBox = 2
            ecCheck = 2
            geCheckBox = 2
            lstCheck = 2
            DataGridViewCheckBoxColumn = 2
            ''' <summary>下拉列表</summary>
            ComboBox = 3
            ceeDropDown = 3
            EditStyle_Cmb = 3
            DropDown = 3
            DropDown_ = 3
            Cbo = 3
            CboList = 3
            geComboList = 3
            DgvEdt_Cbo = 3
            OcxDropList = 3
            CESEnum_GridEditStyle_combo = 3
            cplDropDown = 3
            egsDropDownListList = 3
            egcSelectFromDropDownClickDown = 3
            ''' <summary>下拉列表，选项由 SetDropDown 给出（AttchFieldDialog 字段页的数据类型）</summary>
            ceeButtonOnly = 3
            ''' <summary>文本加弹出按钮（popup / popClear）</summary>
            PopButton = 4
            Popup = 4
            BtnPopup = 4
            ceeButton = 4
            EditPopBrowse = 4
            OcxBtnPopup = 4
            ESC_PopButton = 4
            Btn = 4
            geButton = 4
            ''' <summary>可输入的下拉</summary>
            CbEdit = 5
            EditDropDown = 5
            ''' <summary>可输入的下拉（FieldDefinitionDialog 的字段名：没有选项，输入名称）</summary>
            egcSelectFromDropDown = 5
            ''' <summary>日期</summary>
            PopupCalendar = 6
            ''' <summary>图片按钮</summary>
            geButtonImg = 8
            ''' <summary>超链接</summary>
            EditStyle_HLk = 9
            ''' <summary>数字文本</summary>
            egcEditWithTextNumber = 10
            ''' <summary>下拉，单元格的值为选项的 Item（显示其 Text）</summary>
            NumBox = 11
        End Enum

        ''' <summary>列的数据类型；各处所用的名称都是字符型。</summary>
        Public Enum CESEnum_GridColDataType
            Text = 0
            geString = 0
            CESEnum_GridDataType_string = 0
            Str = 0
            [String] = 0
            DataType_Str = 0
            egcText = 0
            esString = 0
            ESGridView_ColDataTypeString = 0
            DType_Char = 0
            enumstring = 0
            ecString = 0
            FreeText = 0
            DgvDataType_String = 0
            esgDateNone = 0
            cplString = 0
            CES_String = 0
            gdString = 0
            OcxString = 0
            S_String = 0
            EST_String = 0
            ESC_String = 0
            esgdText = 0
            cddtStr = 0
            GridNormalString = 0
            egdtString = 0
            eStr = 0
            eGridStringType = 0
            EStrType = 0
        End Enum

        ''' <summary>SetRowColor 的颜色</summary>
        Public Enum CESEnum_GrdColor
            Ok = 0
            Err = 1
        End Enum

        Friend Const ChkColName As String = "__chk"

        ''' <summary>弹出按钮被点击（列号按 AddCol 编号）</summary>
        Public Event popup(ByVal sender As Object, ByVal e As BtnPopupEventArgs)
        ''' <summary>弹出列被清空</summary>
        Public Event popClear(ByVal row As Integer, ByVal col As Integer)
        ''' <summary>下拉列选中项改变</summary>
        Public Event SelectedIndexChanged(ByVal row As Integer, ByVal col As Integer, ByVal value As Object, ByVal text As String)
        ''' <summary>勾选列列头的勾选框被点击</summary>
        Public Event CheckBoxHeaderClicked(ByVal sender As Object, ByVal e As DataGridViewCheckBoxHeaderEventArgs)
        ''' <summary>粘贴到弹出列之后</summary>
        Public Event AfterPopPaste(ByVal row As Integer, ByVal col As Integer)
        ''' <summary>网格滚动</summary>
        Public Event GridScroll(ByVal e As ScrollEventArgs)
        ''' <summary>点击列头排序（字段名，顺序）</summary>
        Public Event headerClicked(ByVal sFldName As String, ByVal sort As SortOrder)
        ''' <summary>列宽改变（原始列号，列名，列头，宽度）</summary>
        Public Shadows Event ColumnWidthChanged(ByVal index As Integer, ByVal name As String, ByVal headerText As String, ByVal width As Integer)
        ''' <summary>行头宽度改变</summary>
        Public Shadows Event RowHeadersWidthChanged(ByVal width As Integer)

        Private _chkMulti As Boolean
        Private _headerChecks As New Dictionary(Of DataGridViewColumn, Boolean)
        Private _inputCols As New List(Of DataGridViewColumn)
        Private _listCols As New List(Of DataGridViewColumn)
        Private _formats As Dictionary(Of String, String)
        Private _sortName As String = ""
        Private _sortMode As SortOrder = SortOrder.None
        Private _canSort As Boolean = True
        Private _autoSort As Boolean = True
        Private _comboEditor As ComboBox
        Private _popEditors As New List(Of DataGridViewPopButtonEditingControl)
        Private _userKeys As Integer
        Private _noEdit As Boolean
        Private _fillingEditor As Boolean

        Public Sub New()
            MyBase.New()
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            RowHeadersWidth = 30
        End Sub

#Region "设计器属性"
        ''' <summary>是否有首列勾选列（多选）</summary>
        Public Property ChkMultiSelect As Boolean
            Get
                Return _chkMulti
            End Get
            Set(ByVal value As Boolean)
                _chkMulti = value
                If value AndAlso Not HasCheckCol() Then
                    Dim c As New DataGridViewCheckBoxColumn() With {.CellTemplate = New TickCell()}
                    c.Name = ChkColName
                    c.HeaderText = ""
                    c.Width = 30
                    c.SortMode = DataGridViewColumnSortMode.NotSortable
                    c.Resizable = DataGridViewTriState.False
                    Columns.Insert(0, c)
                    _headerChecks(c) = False
                    Invalidate()
                ElseIf Not value AndAlso HasCheckCol() Then
                    _headerChecks.Remove(Columns(0))
                    Columns.RemoveAt(0)
                End If
            End Set
        End Property

        ''' <summary>列头点击时在网格内排序；关闭时绑定数据的列头点击只发出 headerClicked</summary>
        Public Property AutoSort As Boolean
            Get
                Return _autoSort
            End Get
            Set(ByVal value As Boolean)
                _autoSort = value
                If value Then Exit Property
                For Each c As DataGridViewColumn In Columns
                    If c.SortMode = DataGridViewColumnSortMode.Automatic Then c.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
            End Set
        End Property
        ''' <summary>可向弹出列粘贴（Ctrl+V），之后发出 AfterPopPaste</summary>
        Public Property CanPaste2Popup As Boolean
        ''' <summary>点击任一单元格即切换该行的勾选</summary>
        Public Property ClickCellToChecked As Boolean
        ''' <summary>按 Ctrl / Shift 多选行时同时勾选这些行</summary>
        Public Property CtrlShiftSelectMode As Boolean
        ''' <summary>允许 SetFilter 过滤</summary>
        Public Property FilteringEnabled As Boolean
        ''' <summary>勾选一行时同时选中该行</summary>
        Public Property MultiSelectChecked As Boolean
        ''' <summary>图片列的默认图片</summary>
        Public Overloads Property ImageValue As Image
        ''' <summary>ImageValue 为图标</summary>
        Public Property ValueIsIcon As Boolean

        ''' <summary>当前单元格的值</summary>
        Public Overloads Property Value As Object
            Get
                If CurrentCell Is Nothing Then Return Nothing
                Return CurrentCell.Value
            End Get
            Set(ByVal v As Object)
                If CurrentCell IsNot Nothing Then CurrentCell.Value = v
            End Set
        End Property

        ''' <summary>单元格的值（col 为 AddCol 编号）</summary>
        Public Overloads Property Value(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                Return CellAt(row, col).Value
            End Get
            Set(ByVal v As Object)
                CellAt(row, col).Value = v
            End Set
        End Property
#End Region

#Region "列编号"
        ''' <summary>首列是勾选列</summary>
        Friend Function HasCheckCol() As Boolean
            Return Columns.Count > 0 AndAlso Columns(0).Name = ChkColName
        End Function

        ''' <summary>AddCol 编号转为 DataGridView 列号</summary>
        Public Function ColumnIndex(ByVal col As Integer) As Integer
            Return If(HasCheckCol(), col, col - 1)
        End Function

        ''' <summary>DataGridView 列号转为 AddCol 编号</summary>
        Public Function RealColumnIndex(ByVal index As Integer) As Integer
            Return If(HasCheckCol(), index, index + 1)
        End Function

        Private Function CellAt(ByVal row As Integer, ByVal col As Integer) As DataGridViewCell
            Return Rows(row).Cells(ColumnIndex(col))
        End Function
#End Region

#Region "列"
        ''' <summary>清除所有列（保留勾选列）</summary>
        Public Sub ClearCols()
            If DataSource IsNot Nothing Then DataSource = Nothing
            Rows.Clear()
            Columns.Clear()
            _headerChecks.Clear()
            _inputCols.Clear()
            _listCols.Clear()
            If _chkMulti Then ChkMultiSelect = True
        End Sub

        ''' <summary>加一列；宽度 0（或不给）的列隐藏</summary>
        Public Sub AddCol(ByVal caption As String, Optional ByVal width As Integer = 0,
                               Optional ByVal editStyle As CESEnum_GridColEditStyle = CESEnum_GridColEditStyle.None,
                               Optional ByVal dataType As CESEnum_GridColDataType = CESEnum_GridColDataType.Text,
                               Optional ByVal alignment As DataGridViewContentAlignment = DataGridViewContentAlignment.MiddleLeft,
                               Optional ByVal maxLength As Integer = -1,
                               Optional ByVal sortMode As DataGridViewColumnSortMode = DataGridViewColumnSortMode.Automatic,
                               Optional ByVal frozen As Boolean = False,
                               Optional ByVal headerCheck As Boolean = True,
                               Optional ByVal wrap As Boolean = False,
                               Optional ByVal name As String = "",
                               Optional ByVal imageLayout As DataGridViewImageCellLayout = DataGridViewImageCellLayout.Normal,
                               Optional ByVal allowInput As Boolean = False,
                               Optional ByVal decimals As Integer = 0)
            Dim c As DataGridViewColumn
            Select Case editStyle
                Case CESEnum_GridColEditStyle.CheckBox
                    c = New DataGridViewCheckBoxColumn()
                    If headerCheck Then _headerChecks(c) = False
                Case CESEnum_GridColEditStyle.ComboBox, CESEnum_GridColEditStyle.CbEdit, CESEnum_GridColEditStyle.NumBox
                    Dim cb As New DataGridViewComboBoxColumn() With {.CellTemplate = New ListCell()}
                    cb.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
                    cb.FlatStyle = FlatStyle.Flat
                    cb.DisplayMember = "Text"
                    cb.ValueMember = "Item"
                    c = cb
                    If allowInput OrElse editStyle = CESEnum_GridColEditStyle.CbEdit Then _inputCols.Add(c)
                Case CESEnum_GridColEditStyle.PopButton
                    c = New DataGridViewPopButtonColumn()
                Case CESEnum_GridColEditStyle.geButtonImg
                    Dim im As New DataGridViewImageColumn()
                    im.ImageLayout = imageLayout
                    im.DefaultCellStyle.NullValue = Nothing
                    If ImageValue IsNot Nothing Then im.Image = ImageValue
                    c = im
                Case CESEnum_GridColEditStyle.EditStyle_HLk
                    c = New DataGridViewLinkColumn()
                Case Else
                    Dim t As New DataGridViewTextBoxColumn()
                    If maxLength > 0 Then t.MaxInputLength = maxLength
                    c = t
            End Select
            c.HeaderText = caption
            c.Name = If(name <> "", name, caption)
            c.ReadOnly = (editStyle = CESEnum_GridColEditStyle.None)
            c.DefaultCellStyle.Alignment = alignment
            If wrap OrElse editStyle = CESEnum_GridColEditStyle.AutoHeight Then c.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            If decimals > 0 Then c.DefaultCellStyle.Format = "F" & decimals
            c.SortMode = If(TypeOf c Is DataGridViewTextBoxColumn AndAlso AutoSort, sortMode, DataGridViewColumnSortMode.NotSortable)
            If width <= 0 Then
                c.Visible = False
            Else
                c.Width = width
            End If
            Columns.Add(c)
            c.Frozen = frozen
        End Sub

        ''' <summary>设列宽（AddCol 编号或列名）；0 隐藏该列</summary>
        Public Sub SetColumnWidth(ByVal col As Object, ByVal width As Integer)
            Dim c As DataGridViewColumn = FindColumn(col)
            If c Is Nothing Then Exit Sub
            If width <= 0 Then
                c.Visible = False
            Else
                c.Visible = True
                c.Width = width
            End If
        End Sub

        ''' <summary>Rows.Add(values) 先填值再加行（Mono 先加空行再填值，行事件会读到空行）</summary>
        Protected Overrides Function CreateRowsInstance() As DataGridViewRowCollection
            Return New FilledRows(Me)
        End Function

        Private Class FilledRows
            Inherits DataGridViewRowCollection
            Public Sub New(ByVal grid As DataGridView)
                MyBase.New(grid)
            End Sub
            Public Overrides Function Add(ByVal ParamArray values() As Object) As Integer
                If DataGridView.VirtualMode OrElse DataGridView.DataSource IsNot Nothing Then Return MyBase.Add(values)
                Dim r As DataGridViewRow = CType(DataGridView.RowTemplate.Clone(), DataGridViewRow)
                r.CreateCells(DataGridView, values)
                Return Add(r)
            End Function
        End Class

        ''' <summary>按列（AddCol 编号、列名或标题）排序</summary>
        Public Overloads Sub Sort(ByVal col As Object, ByVal order As SortOrder)
            Dim c As DataGridViewColumn = FindColumn(col)
            If c IsNot Nothing Then Sort(c, If(order = SortOrder.Descending, System.ComponentModel.ListSortDirection.Descending, System.ComponentModel.ListSortDirection.Ascending))
        End Sub

        Private Function FindColumn(ByVal col As Object) As DataGridViewColumn
            If TypeOf col Is String AndAlso Not IsNumeric(col) Then
                For Each c As DataGridViewColumn In Columns
                    If c.Name = col OrElse c.DataPropertyName = col OrElse c.HeaderText = col Then Return c
                Next
                Return Nothing
            End If
            Dim i As Integer = ColumnIndex(CInt(col))
            If i < 0 OrElse i >= Columns.Count Then Return Nothing
            Return Columns(i)
        End Function

        ''' <summary>列头文字（AddCol 编号）</summary>
        Public Function HeaderText(ByVal col As Integer) As String
            Return Columns(ColumnIndex(col)).HeaderText
        End Function

        ''' <summary>设下拉列的选项：CboItem（Text/Item）、字符串、二元数组或其他对象</summary>
        Public Sub SetDropDown(ByVal col As Integer, Optional ByVal items As Object = Nothing)
            Dim c As DataGridViewComboBoxColumn = TryCast(Columns(ColumnIndex(col)), DataGridViewComboBoxColumn)
            If c Is Nothing Then Exit Sub
            If Not _listCols.Contains(c) Then _listCols.Add(c)
            EndComboEdit()
            Dim lst As New List(Of CboItem)
            If items IsNot Nothing Then
                If TypeOf items Is Array AndAlso CType(items, Array).Rank = 2 Then
                    Dim a As Array = items
                    For i As Integer = a.GetLowerBound(1) To a.GetUpperBound(1)
                        lst.Add(New CboItem(CStr(a.GetValue(a.GetLowerBound(0) + 1, i) & ""), a.GetValue(a.GetLowerBound(0), i)))
                    Next
                ElseIf TypeOf items Is String Then
                    For Each s As String In CStr(items).Split(","c)
                        lst.Add(New CboItem(s, s))
                    Next
                Else
                    For Each o As Object In CType(items, IEnumerable)
                        lst.Add(CboItem.FromObject(o))
                    Next
                End If
            End If
            c.Items.Clear()
            c.Items.AddRange(lst.ToArray())
            For Each r As DataGridViewRow In Rows
                Dim v As Object = r.Cells(c.Index).Value
                If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso Not Object.Equals(v, ItemValue(c, v)) Then r.Cells(c.Index).Value = ItemValue(c, v)
            Next
            Dim ed As ComboBox = TryCast(EditingControl, ComboBox)
            If ed IsNot Nothing AndAlso CurrentCell.OwningColumn Is c Then
                ed.Items.Clear()
                For Each o As Object In c.Items
                    ed.Items.Add(o)
                Next
            End If
        End Sub

        ''' <summary>Mono 改下拉列的项时会同步正在编辑的下拉框，框中没有选中项时抛出 ArgumentNullException：先取消编辑（选中项已由 ComboEditorChanged 写入单元格）</summary>
        Private Sub EndComboEdit()
            If TypeOf EditingControl Is ComboBox Then CancelEdit()
        End Sub

        ''' <summary>
        ''' 单元格存选项的 Item：给的是某项的 Item 或 Text 时取该项的 Item，都不是时加一项（单元格值须在列表中才能显示）。
        ''' 没有是/否项的列收到 True/False 时加上 True、False 两项，作为该列的选项（表设计器的“必填”等列）。
        ''' </summary>
        Private Function ItemValue(ByVal c As DataGridViewComboBoxColumn, ByVal value As Object) As Object
            If TypeOf value Is Boolean AndAlso Not c.Items.Cast(Of CboItem).Any(Function(it) TypeOf it.Item Is Boolean) Then
                c.Items.Add(New CboItem(CStr(True), True))
                c.Items.Add(New CboItem(CStr(False), False))
                If Not _listCols.Contains(c) Then _listCols.Add(c)
            End If
            Dim text As String = If(value Is Nothing OrElse IsDBNull(value), "", CStr(value))
            For Each it As CboItem In c.Items
                If CStr(it.Item & "") = text Then Return it.Item
            Next
            For Each it As CboItem In c.Items
                If it.Text = text Then Return it.Item
            Next
            If text = "" Then Return text
            ' Mono 往列加项时同步正在编辑的下拉框，框中没有选中项时抛出 ArgumentNullException：框中输入的文字先成为框的选中项
            Dim added As New CboItem(text, text), ed As ComboBox = TryCast(EditingControl, ComboBox)
            If ed IsNot Nothing AndAlso CurrentCell.OwningColumn Is c AndAlso ed.SelectedIndex < 0 AndAlso ed.Text = text Then
                _fillingEditor = True
                ed.SelectedIndex = ed.Items.Add(added)
                _fillingEditor = False
            End If
            c.Items.Add(added)
            Return text
        End Function
#End Region

#Region "单元格"
        ''' <summary>单元格文字（AddCol 编号；0 为勾选列）；没有的行或列读作 ""，写入不做</summary>
        Public Overloads Property Text(ByVal row As Integer, ByVal col As Integer) As String
            Get
                If row < 0 OrElse row >= RowCount OrElse ColumnIndex(col) < 0 OrElse ColumnIndex(col) >= Columns.Count Then Return ""
                Dim v As Object = CellAt(row, col).Value
                If v Is Nothing OrElse IsDBNull(v) Then Return ""
                Return CStr(v)
            End Get
            Set(ByVal value As String)
                If row < 0 OrElse row >= RowCount OrElse ColumnIndex(col) < 0 OrElse ColumnIndex(col) >= Columns.Count Then Exit Property
                SetCell(CellAt(row, col), value)
            End Set
        End Property

        ''' <summary>当前行的单元格文字</summary>
        Public Overloads Property Text(ByVal col As Integer) As String
            Get
                Return Text(CurrentRowIndex, col)
            End Get
            Set(ByVal value As String)
                Text(CurrentRowIndex, col) = value
            End Set
        End Property

        ''' <summary>同 Text</summary>
        Public Function GetText(ByVal row As Integer, ByVal col As Integer) As String
            Return Text(row, col)
        End Function

        Private Sub SetCell(ByVal cell As DataGridViewCell, ByVal value As Object)
            If TypeOf cell Is DataGridViewCheckBoxCell Then
                Dim b As Boolean = False
                If value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso CStr(value) <> "" Then b = CBool(value)
                cell.Value = b
            ElseIf TypeOf cell Is DataGridViewComboBoxCell Then
                EndComboEdit()
                cell.Value = ItemValue(cell.OwningColumn, value)
            ElseIf TypeOf cell Is DataGridViewImageCell Then
                cell.Value = value
            Else
                cell.Value = If(value Is Nothing OrElse IsDBNull(value), "", CStr(value))
            End If
        End Sub

        ''' <summary>
        ''' 写一行：值依次落在原始列 0, 1, ...（有勾选列时第一个值是勾选；值的个数同 AddCol 的列数时从第 1 列起）；行不够时添行。
        ''' SetRow(行, 勾选, New Object() {值...})：勾选给行的勾选列，数组的值同 SetRow(行, 数组)。
        ''' （行号为 Long，使只给一个数组的调用落在 SetRow(Integer, Object())）
        ''' </summary>
        Public Sub SetRow(ByVal row As Long, ByVal ParamArray values() As Object)
            If values.Length = 2 AndAlso TypeOf values(0) Is Boolean AndAlso TypeOf values(1) Is Object() Then
                SetRow(CInt(row), CType(values(1), Object()))
                Checked(CInt(row)) = CBool(values(0))
                Exit Sub
            End If
            SetRowFrom(CInt(row), If(HasCheckCol() AndAlso values.Length = Columns.Count - 1, 1, 0), values)
        End Sub

        ''' <summary>写一行（值的数组）：值从 AddCol 第 1 列起（不落在勾选列）；有勾选列时开头的 True/False 是行的勾选</summary>
        Public Sub SetRow(ByVal row As Integer, ByVal values() As Object)
            SetRowFrom(row, If(values.Length > 0 AndAlso TypeOf values(0) Is Boolean, 0, ColumnIndex(1)), values)
        End Sub

        Private Sub SetRowFrom(ByVal row As Integer, ByVal start As Integer, ByVal values() As Object)
            Do While RowCount <= row
                Rows.Add()
            Loop
            For i As Integer = 0 To Math.Min(values.Length, Columns.Count - start) - 1
                SetCell(Rows(row).Cells(start + i), values(i))
            Next
        End Sub

        ''' <summary>从 start 行起找 col 列等于 value 的行，找不到返回 -1</summary>
        Public Function FindRow(ByVal col As Integer, ByVal value As Object, Optional ByVal start As Integer = 0) As Integer
            Dim s As String = If(value Is Nothing, "", CStr(value))
            For r As Integer = Math.Max(start, 0) To RowCount - 1
                If Text(r, col) = s Then Return r
            Next
            Return -1
        End Function

        ''' <summary>单元格只读</summary>
        Public Property CellReadonly(ByVal row As Integer, ByVal col As Integer) As Boolean
            Get
                Return CellAt(row, col).ReadOnly
            End Get
            Set(ByVal value As Boolean)
                CellAt(row, col).ReadOnly = value
            End Set
        End Property

        ''' <summary>单元格图片；不是图片单元格时换成图片单元格</summary>
        Public Overloads Property ImageValue(ByVal row As Integer, ByVal col As Integer) As Image
            Get
                Return TryCast(CellAt(row, col).Value, Image)
            End Get
            Set(ByVal value As Image)
                Dim i As Integer = ColumnIndex(col)
                If Not TypeOf Rows(row).Cells(i) Is DataGridViewImageCell Then
                    Dim ic As New DataGridViewImageCell()
                    ic.ImageLayout = DataGridViewImageCellLayout.Zoom
                    Rows(row).Cells(i) = ic
                    ' Mono 的 Cells(i) = 新单元格 是插入：去掉被挤到右边的原单元格
                    If Rows(row).Cells.Count > Columns.Count Then Rows(row).Cells.RemoveAt(i + 1)
                End If
                Rows(row).Cells(i).Value = value
            End Set
        End Property

        ''' <summary>单元格显示值</summary>
        Public Function FormattedValue(ByVal row As Integer, ByVal col As Integer) As Object
            Dim t As String = Nothing
            If ItemText(Columns(ColumnIndex(col)), CellAt(row, col).Value, t) Then Return t
            Return CellAt(row, col).FormattedValue
        End Function

        ''' <summary>单元格编辑中的显示值（勾选框点击后、提交前的状态）</summary>
        Public Function EditedFormattedValue(ByVal row As Integer, ByVal col As Integer) As Object
            Return CellAt(row, col).EditedFormattedValue
        End Function

        ''' <summary>勾选型单元格的状态（编辑中取编辑值）</summary>
        Public Function CheckedCell(ByVal row As Integer, ByVal col As Integer) As Boolean
            Return CellChecked(CellAt(row, col))
        End Function

        Private Function CellChecked(ByVal cell As DataGridViewCell) As Boolean
            Dim v As Object = If(cell.IsInEditMode OrElse (CurrentCell Is cell AndAlso IsCurrentCellDirty), cell.EditedFormattedValue, cell.Value)
            If v Is Nothing OrElse IsDBNull(v) OrElse CStr(v) = "" Then Return False
            Return CBool(v)
        End Function

        ''' <summary>行的勾选（勾选列）</summary>
        Public Property Checked(ByVal row As Integer) As Boolean
            Get
                If Not HasCheckCol() Then Return False
                Return CellChecked(Rows(row).Cells(0))
            End Get
            Set(ByVal value As Boolean)
                If Not HasCheckCol() Then Exit Property
                If CurrentCell Is Rows(row).Cells(0) AndAlso IsCurrentCellInEditMode Then CancelEdit() : EndEdit()
                Rows(row).Cells(0).Value = value
                If value AndAlso MultiSelectChecked Then Rows(row).Selected = True
            End Set
        End Property

        ''' <summary>勾选的行数</summary>
        Public ReadOnly Property CheckedRowsCount As Integer
            Get
                Dim n As Integer = 0
                For r As Integer = 0 To RowCount - 1
                    If Checked(r) Then n += 1
                Next
                Return n
            End Get
        End Property

        ''' <summary>勾选或取消整列（AddCol 编号）；fireEvent 时发出 CheckBoxHeaderClicked</summary>
        Public Sub CheckedAllCol(ByVal col As Integer, ByVal value As Boolean, Optional ByVal fireEvent As Boolean = False)
            Dim i As Integer = ColumnIndex(col)
            If i < 0 OrElse i >= Columns.Count Then Exit Sub
            EndEdit()
            Dim changed As New List(Of String)
            For r As Integer = 0 To RowCount - 1
                Dim cell As DataGridViewCell = Rows(r).Cells(i)
                If cell.ReadOnly OrElse Not TypeOf cell Is DataGridViewCheckBoxCell Then Continue For
                If CellChecked(cell) <> value Then
                    cell.Value = value
                    changed.Add(CStr(r))
                End If
            Next
            If _headerChecks.ContainsKey(Columns(i)) Then _headerChecks(Columns(i)) = value
            InvalidateColumn(i)
            If fireEvent Then RaiseEvent CheckBoxHeaderClicked(Me, New DataGridViewCheckBoxHeaderEventArgs(col, value, String.Join(",", changed.ToArray())))
        End Sub

        ''' <summary>设行的颜色：Ok 恢复默认，Err 标红（从 startRow 到 endRow）</summary>
        Public Sub SetRowColor(ByVal startRow As Integer, ByVal endRow As Integer, ByVal color As CESEnum_GrdColor)
            If endRow < startRow Then endRow = startRow
            For r As Integer = Math.Max(startRow, 0) To Math.Min(endRow, RowCount - 1)
                Rows(r).DefaultCellStyle.BackColor = If(color = CESEnum_GrdColor.Err, Drawing.Color.MistyRose, Drawing.Color.Empty)
                Rows(r).DefaultCellStyle.ForeColor = If(color = CESEnum_GrdColor.Err, Drawing.Color.Red, Drawing.Color.Empty)
            Next
        End Sub

        ''' <summary>数字按列格式或位数格式化（col 为数据列号，从 0 起）</summary>
        Public Function FormatNumerial(ByVal col As Integer, ByVal value As Double, ByVal digits As Integer) As String
            Dim dt As DataTable = BoundTable()
            If dt IsNot Nothing AndAlso _formats IsNot Nothing AndAlso col >= 0 AndAlso col < dt.Columns.Count Then
                Dim f As String = Nothing
                If _formats.TryGetValue(dt.Columns(col).ColumnName, f) AndAlso Not String.IsNullOrEmpty(f) Then Return value.ToString(f)
            End If
            Return value.ToString("N" & Math.Max(digits, 0))
        End Function
#End Region

#Region "行"
        ''' <summary>当前行号，没有时 -1</summary>
        Public ReadOnly Property CurrentRowIndex As Integer
            Get
                If CurrentCell Is Nothing Then Return -1
                Return CurrentCell.RowIndex
            End Get
        End Property

        ''' <summary>选中一行并设为当前行</summary>
        Public Sub SelectedRow(ByVal row As Integer)
            If row < 0 OrElse row >= RowCount Then Exit Sub
            ClearSelection()
            For Each cell As DataGridViewCell In Rows(row).Cells
                If cell.Visible Then
                    CurrentCell = cell
                    Exit For
                End If
            Next
            Rows(row).Selected = True
        End Sub

        ''' <summary>选中行中最小的行号，没有时 -1</summary>
        Public ReadOnly Property FristSelectedRowIndex As Integer
            Get
                Dim n As Integer = -1
                For Each r As DataGridViewRow In SelectedRows
                    If n < 0 OrElse r.Index < n Then n = r.Index
                Next
                If n < 0 Then n = CurrentRowIndex
                Return n
            End Get
        End Property

        ''' <summary>选中行中最大的行号，没有时 -1</summary>
        Public ReadOnly Property LastSelectedRowIndex As Integer
            Get
                Dim n As Integer = -1
                For Each r As DataGridViewRow In SelectedRows
                    If r.Index > n Then n = r.Index
                Next
                If n < 0 Then n = CurrentRowIndex
                Return n
            End Get
        End Property

        ''' <summary>行上移一位；row 为 -1 时移当前行</summary>
        Public Sub UpRow(ByVal row As Integer)
            If row = -1 Then row = CurrentRowIndex
            If row <= 0 OrElse row >= RowCount Then Exit Sub
            MoveRow(row, row - 1)
            SelectedRow(row - 1)
        End Sub

        ''' <summary>行下移一位；row 为 -1 时移当前行</summary>
        Public Sub DownRow(ByVal row As Integer)
            If row = -1 Then row = CurrentRowIndex
            If row < 0 OrElse row >= RowCount - 1 Then Exit Sub
            MoveRow(row, row + 1)
            SelectedRow(row + 1)
        End Sub

        Private Sub MoveRow(ByVal from As Integer, ByVal [to] As Integer)
            EndEdit()
            Dim r As DataGridViewRow = Rows(from)
            Rows.RemoveAt(from)
            Rows.Insert([to], r)
        End Sub

        ''' <summary>选中的各行一起上移一位</summary>
        Public Sub UpSelectedRows()
            Dim idx As List(Of Integer) = SelectedIndexes()
            If idx.Count = 0 OrElse idx(0) = 0 Then Exit Sub
            For Each i As Integer In idx
                MoveRow(i, i - 1)
            Next
            ReSelect(idx, -1)
        End Sub

        ''' <summary>选中的各行一起下移一位</summary>
        Public Sub DownSelectedRows()
            Dim idx As List(Of Integer) = SelectedIndexes()
            If idx.Count = 0 OrElse idx(idx.Count - 1) = RowCount - 1 Then Exit Sub
            idx.Reverse()
            For Each i As Integer In idx
                MoveRow(i, i + 1)
            Next
            ReSelect(idx, 1)
        End Sub

        Private Function SelectedIndexes() As List(Of Integer)
            Dim idx As New List(Of Integer)
            For Each r As DataGridViewRow In SelectedRows
                idx.Add(r.Index)
            Next
            If idx.Count = 0 AndAlso CurrentRowIndex >= 0 Then idx.Add(CurrentRowIndex)
            idx.Sort()
            Return idx
        End Function

        Private Sub ReSelect(ByVal idx As List(Of Integer), ByVal d As Integer)
            ClearSelection()
            For Each i As Integer In idx
                Rows(i + d).Selected = True
            Next
        End Sub
#End Region

#Region "数据源"
        ''' <summary>排序字段</summary>
        Public ReadOnly Property SortName As String
            Get
                Return _sortName
            End Get
        End Property

        ''' <summary>排序顺序</summary>
        Public ReadOnly Property SortMode As SortOrder
            Get
                Return _sortMode
            End Get
        End Property

        Private Function BoundView() As DataView
            If TypeOf DataSource Is DataView Then Return DataSource
            If TypeOf DataSource Is DataTable Then Return CType(DataSource, DataTable).DefaultView
            Return Nothing
        End Function

        Private Function BoundTable() As DataTable
            Dim v As DataView = BoundView()
            Return If(v Is Nothing, Nothing, v.Table)
        End Function

        ''' <summary>
        ''' 绑定数据：hiddenCols 为逗号分隔的列号（数据第一列为 1），formats 为列名到格式串的对照；
        ''' dv 返回所绑定的视图（网格行号即视图行号）。绑定的数据列只读（勾选列仍可勾选）。
        ''' </summary>
        Public Sub SetDataSource(ByVal data As Object, ByVal hiddenCols As String, ByVal sortName As String, ByVal sortOrder As SortOrder,
                                 ByVal formats As Dictionary(Of String, String), ByVal canSort As Boolean, Optional ByRef dv As DataView = Nothing)
            Dim v As DataView = If(TypeOf data Is DataView, CType(data, DataView), CType(data, DataTable).DefaultView)
            If DataSource IsNot Nothing Then DataSource = Nothing
            Rows.Clear()
            Columns.Clear()
            _headerChecks.Clear()
            If _chkMulti Then ChkMultiSelect = True
            _formats = formats
            _canSort = canSort
            _sortName = If(sortName, "")
            _sortMode = sortOrder
            v.Sort = If(_sortName <> "" AndAlso sortOrder <> SortOrder.None, _sortName & If(sortOrder = SortOrder.Descending, " DESC", " ASC"), "")
            AutoGenerateColumns = True
            DataSource = v
            Dim hidden As New List(Of String)(If(hiddenCols, "").Split(","c))
            For Each c As DataGridViewColumn In Columns
                If c.Name = ChkColName Then Continue For
                c.ReadOnly = True
                c.SortMode = If(canSort, DataGridViewColumnSortMode.Programmatic, DataGridViewColumnSortMode.NotSortable)
                If hidden.Contains(CStr(RealColumnIndex(c.Index))) Then c.Visible = False
                Dim f As String = Nothing
                If formats IsNot Nothing AndAlso formats.TryGetValue(c.DataPropertyName, f) Then c.DefaultCellStyle.Format = f
                If c.DataPropertyName = _sortName AndAlso sortOrder <> SortOrder.None Then c.HeaderCell.SortGlyphDirection = sortOrder
            Next
            dv = v
        End Sub

        ''' <summary>按行过滤绑定的数据</summary>
        Public Sub SetFilter(ByVal filter As String)
            Dim v As DataView = BoundView()
            If v IsNot Nothing AndAlso FilteringEnabled Then v.RowFilter = filter
        End Sub

        ''' <summary>清除排序</summary>
        Public Sub ClearSort()
            _sortName = ""
            _sortMode = SortOrder.None
            Dim v As DataView = BoundView()
            If v IsNot Nothing Then v.Sort = ""
            For Each c As DataGridViewColumn In Columns
                c.HeaderCell.SortGlyphDirection = SortOrder.None
            Next
        End Sub
#End Region

#Region "事件"
        Protected Overrides Sub OnColumnHeaderMouseClick(ByVal e As DataGridViewCellMouseEventArgs)
            Dim c As DataGridViewColumn = Columns(e.ColumnIndex)
            If _headerChecks.ContainsKey(c) AndAlso e.Button = MouseButtons.Left AndAlso InCheckBox(e) Then
                CheckedAllCol(RealColumnIndex(e.ColumnIndex), Not _headerChecks(c), True)
                Exit Sub
            End If
            MyBase.OnColumnHeaderMouseClick(e)
            If BoundView() Is Nothing OrElse Not _canSort OrElse c.DataPropertyName = "" OrElse e.Button <> MouseButtons.Left Then Exit Sub
            Dim o As SortOrder = If(_sortName = c.DataPropertyName AndAlso _sortMode = SortOrder.Ascending, SortOrder.Descending, SortOrder.Ascending)
            For Each cc As DataGridViewColumn In Columns
                cc.HeaderCell.SortGlyphDirection = SortOrder.None
            Next
            _sortName = c.DataPropertyName
            _sortMode = o
            c.HeaderCell.SortGlyphDirection = o
            If AutoSort Then
                BoundView().Sort = _sortName & If(o = SortOrder.Descending, " DESC", " ASC")
            Else
                RaiseEvent headerClicked(_sortName, o)
            End If
        End Sub

        Private Function InCheckBox(ByVal e As DataGridViewCellMouseEventArgs) As Boolean
            Dim r As Rectangle = HeaderCheckRect(e.ColumnIndex)
            Dim cellRect As Rectangle = GetCellDisplayRectangle(e.ColumnIndex, -1, False)
            Return r.Contains(cellRect.X + e.X, cellRect.Y + e.Y) OrElse Columns(e.ColumnIndex).Name = ChkColName
        End Function

        Private Function HeaderCheckRect(ByVal col As Integer) As Rectangle
            Dim r As Rectangle = GetCellDisplayRectangle(col, -1, False)
            Return New Rectangle(r.X + 4, r.Y + (r.Height - 13) \ 2, 13, 13)
        End Function

        ''' <summary>A drop-down keyed by Item shows the Text of the item its value names (Mono would show the value).</summary>
        Private Shared Function ItemText(ByVal c As DataGridViewColumn, ByVal v As Object, ByRef text As String) As Boolean
            Dim cb As DataGridViewComboBoxColumn = TryCast(c, DataGridViewComboBoxColumn)
            If cb Is Nothing OrElse cb.ValueMember <> "Item" Then Return False
            For Each it As CboItem In cb.Items
                If CStr(it.Item & "") = CStr(v & "") Then text = it.Text : Return True
            Next
            Return False
        End Function

        ''' <summary>Mono makes the bound columns anew when the grid is shown; the settings made before carry over.</summary>
        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            Dim kept As List(Of DataGridViewColumn) = Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.DataPropertyName <> "").ToList()
            MyBase.OnHandleCreated(e)
            For Each old As DataGridViewColumn In kept
                Dim c As DataGridViewColumn = Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(x) x.DataPropertyName = old.DataPropertyName)
                If c Is Nothing OrElse c Is old Then Continue For
                If old.HeaderText <> "" Then c.HeaderText = old.HeaderText
                c.Visible = old.Visible : c.Width = old.Width : c.SortMode = old.SortMode : c.ReadOnly = old.ReadOnly
                c.DefaultCellStyle = old.DefaultCellStyle : c.HeaderCell.Style = old.HeaderCell.Style
            Next
            ' 未绑定的网格此时取 BindingContext：窗体第一次给出它时网格 ReBind（结束编辑、当前单元格回到首格），不可留到用户编辑中（下拉单元格取 Items 时）
            Dim bc As BindingContext = If(DataSource Is Nothing, BindingContext, Nothing)
        End Sub

        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            Dim t As String = Nothing
            If e.ColumnIndex >= 0 AndAlso ItemText(Columns(e.ColumnIndex), e.Value, t) Then e.Value = t : e.FormattingApplied = True
            MyBase.OnCellFormatting(e)
        End Sub

        ''' <summary>Mono keeps the picked or typed text as a drop-down's value: store the item it names.</summary>
        Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
            Dim c As DataGridViewComboBoxColumn = If(e.RowIndex < 0, Nothing, TryCast(Columns(e.ColumnIndex), DataGridViewComboBoxColumn))
            Dim v As Object = If(c Is Nothing, Nothing, Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
            If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso Not Object.Equals(v, ItemValue(c, v)) Then Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ItemValue(c, v) : Exit Sub
            If e.RowIndex >= 0 Then ShowInEditor(e)
            MyBase.OnCellValueChanged(e)
        End Sub

        Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            If e.RowIndex = -1 AndAlso e.ColumnIndex >= 0 AndAlso _headerChecks.ContainsKey(Columns(e.ColumnIndex)) Then
                e.Paint(e.CellBounds, DataGridViewPaintParts.All And Not DataGridViewPaintParts.ContentForeground)
                Dim st As ButtonState = If(_headerChecks(Columns(e.ColumnIndex)), ButtonState.Checked, ButtonState.Normal)
                ControlPaint.DrawCheckBox(e.Graphics, New Rectangle(e.CellBounds.X + 4, e.CellBounds.Y + (e.CellBounds.Height - 13) \ 2, 13, 13), st Or ButtonState.Flat)
                Dim tr As New Rectangle(e.CellBounds.X + 20, e.CellBounds.Y, Math.Max(0, e.CellBounds.Width - 22), e.CellBounds.Height)
                TextRenderer.DrawText(e.Graphics, CStr(e.FormattedValue & ""), e.CellStyle.Font, tr, e.CellStyle.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                e.Handled = True
            End If
        End Sub

        Protected Overrides Sub OnCellClick(ByVal e As DataGridViewCellEventArgs)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                Dim pc As DataGridViewPopButtonCell = TryCast(Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewPopButtonCell)
                If pc IsNot Nothing AndAlso Not pc.ReadOnly AndAlso pc.ButtonHit(PointToClient(Cursor.Position)) Then
                    RaisePopup(e.RowIndex, e.ColumnIndex)
                ElseIf ClickCellToChecked AndAlso HasCheckCol() AndAlso e.ColumnIndex > 0 Then
                    Checked(e.RowIndex) = Not Checked(e.RowIndex)
                End If
                If CtrlShiftSelectMode AndAlso HasCheckCol() AndAlso (ModifierKeys And (Keys.Control Or Keys.Shift)) <> 0 Then
                    For Each r As DataGridViewRow In SelectedRows
                        Checked(r.Index) = True
                    Next
                End If
            End If
            MyBase.OnCellClick(e)
        End Sub

        ''' <summary>发出 popup（原始列号）</summary>
        Friend Sub RaisePopup(ByVal row As Integer, ByVal rawCol As Integer)
            RaiseEvent popup(Me, New BtnPopupEventArgs(row, RealColumnIndex(rawCol)))
        End Sub

        ''' <summary>发出 popClear（AddCol 编号）</summary>
        Friend Sub RaisePopClear(ByVal row As Integer, ByVal col As Integer)
            RaiseEvent popClear(row, col)
        End Sub

        Protected Overrides Sub OnCellDoubleClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellDoubleClick(e)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso TypeOf Columns(e.ColumnIndex) Is DataGridViewPopButtonColumn AndAlso
               Columns(e.ColumnIndex).ReadOnly Then RaisePopup(e.RowIndex, e.ColumnIndex)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If CurrentCell IsNot Nothing AndAlso TypeOf CurrentCell Is DataGridViewPopButtonCell AndAlso Not CurrentCell.ReadOnly Then
                Dim row As Integer = CurrentCell.RowIndex, col As Integer = RealColumnIndex(CurrentCell.ColumnIndex)
                If e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Back Then
                    CurrentCell.Value = ""
                    RaiseEvent popClear(row, col)
                    e.Handled = True
                ElseIf e.KeyCode = Keys.F4 OrElse (e.KeyCode = Keys.Enter AndAlso e.Alt) Then
                    RaisePopup(row, CurrentCell.ColumnIndex)
                    e.Handled = True
                ElseIf e.Control AndAlso e.KeyCode = Keys.V AndAlso CanPaste2Popup AndAlso Clipboard.ContainsText() Then
                    CurrentCell.Value = Clipboard.GetText().TrimEnd(ControlChars.Cr, ControlChars.Lf)
                    RaiseEvent AfterPopPaste(row, col)
                    e.Handled = True
                End If
            End If
            If Not e.Handled Then MyBase.OnKeyDown(e)
        End Sub

        ''' <summary>编辑只由用户（点击或按键）开始：Mono 的 EditOnEnter 网格在程序加行、移动当前单元格时也开始编辑</summary>
        Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean,
                                                               ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
            Dim keep As Boolean = _noEdit
            _noEdit = Not throughMouseClick AndAlso _userKeys = 0
            Try
                Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
            Finally
                _noEdit = keep
            End Try
        End Function

        ''' <summary>Enter 在不能编辑的单元格上不移到下一行，留给窗体的 KeyPress（frmRun_ListDropdown 回车即选当前行）</summary>
        Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
            If e.KeyCode = Keys.Enter AndAlso Not IsCurrentCellInEditMode AndAlso CurrentCell IsNot Nothing AndAlso CurrentCell.ReadOnly Then Return False
            _userKeys += 1
            Try
                Return MyBase.ProcessDataGridViewKey(e)
            Finally
                _userKeys -= 1
                ShowEditPanel()
            End Try
        End Function

        Public Overrides Function BeginEdit(ByVal selectAll As Boolean) As Boolean
            If _noEdit Then Return False
            _fillingEditor = True
            Try
                BeginEdit = MyBase.BeginEdit(selectAll)
            Finally
                _fillingEditor = False
            End Try
            ShowEditPanel()
        End Function

        ''' <summary>程序写入正在编辑的单元格时，值也写进打开的编辑控件（Mono 的编辑控件留着旧文字，结束编辑时又写回单元格）</summary>
        Private Sub ShowInEditor(ByVal e As DataGridViewCellEventArgs)
            If Not IsCurrentCellInEditMode OrElse CurrentCell.RowIndex <> e.RowIndex OrElse CurrentCell.ColumnIndex <> e.ColumnIndex Then Exit Sub
            Dim f As Object = CurrentCell.FormattedValue
            Dim ec As IDataGridViewEditingControl = TryCast(EditingControl, IDataGridViewEditingControl)
            _fillingEditor = True
            Try
                If ec IsNot Nothing Then
                    If Not String.Equals(CStr(ec.EditingControlFormattedValue & ""), CStr(f & "")) Then ec.EditingControlFormattedValue = f
                ElseIf TypeOf CurrentCell Is IDataGridViewEditingCell Then
                    CType(CurrentCell, IDataGridViewEditingCell).EditingCellFormattedValue = f
                End If
            Finally
                _fillingEditor = False
            End Try
        End Sub

        ''' <summary>勾选框单元格：勾选即提交（Mono 的勾选只留在编辑值里，也不发出 CurrentCellDirtyStateChanged）</summary>
        Private Class TickCell
            Inherits DataGridViewCheckBoxCell
            Private _down As Object

            Protected Overrides Sub OnMouseDown(ByVal e As DataGridViewCellMouseEventArgs)
                _down = Value
                MyBase.OnMouseDown(e)
            End Sub

            ''' <summary>Mono 在按下时即发出 CellClick（.NET 在勾选框自己切换之后）：窗体的 CellClick 已切换的勾选（Uo_PageData 点击单元格即勾选）不再切换回去</summary>
            Protected Overrides Sub OnContentClick(ByVal e As DataGridViewCellEventArgs)
                If Not Object.Equals(Value, _down) Then Exit Sub
                MyBase.OnContentClick(e)
                Commit()
            End Sub

            Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs, ByVal rowIndex As Integer)
                MyBase.OnKeyUp(e, rowIndex)
                Commit()
            End Sub

            Private Sub Commit()
                If DataGridView IsNot Nothing AndAlso IsInEditMode Then DataGridView.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End Sub
        End Class

        ''' <summary>下拉单元格：选中的文字解析为它的项（同 .NET；Mono 按现值的类型解析，数值项的文字解析失败，编辑结束不了）</summary>
        Private Class ListCell
            Inherits DataGridViewComboBoxCell

            Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal valueTypeConverter As System.ComponentModel.TypeConverter) As Object
                Return CType(DataGridView, MyGrid).ItemValue(CType(OwningColumn, DataGridViewComboBoxColumn), formattedValue)
            End Function
        End Class

        ''' <summary>编辑控件放在面板里，面板盖在单元格上（同 .NET 的编辑面板；窗体把编辑控件的 Parent 当作 Panel）</summary>
        Protected Overrides Function CreateControlsInstance() As Control.ControlCollection
            Return New EditorHost(Me)
        End Function

        Private ReadOnly Property EditPanel As Panel
            Get
                Return CType(Controls, EditorHost).Panel
            End Get
        End Property

        ''' <summary>面板只在单元格编辑中、面板里有控件（编辑控件或窗体换上的控件）时显示，位置为当前单元格（窗体设的 Dock 不用）</summary>
        Private Sub ShowEditPanel()
            Dim p As Panel = EditPanel
            If p Is Nothing Then Exit Sub
            Dim show As Boolean = IsCurrentCellInEditMode AndAlso EditingControl IsNot Nothing AndAlso p.Controls.Count > 0
            If show Then
                p.Dock = DockStyle.None
                p.BackColor = CurrentCell.InheritedStyle.BackColor
                p.Bounds = GetCellDisplayRectangle(CurrentCell.ColumnIndex, CurrentCell.RowIndex, True)
                p.BringToFront()
            End If
            p.Visible = show
        End Sub

        Private Class EditorHost
            Inherits DataGridView.DataGridViewControlCollection
            Private ReadOnly _grid As MyGrid
            Friend Panel As Panel

            Public Sub New(ByVal grid As MyGrid)
                MyBase.New(grid)
                _grid = grid
            End Sub

            Public Overrides Sub Add(ByVal value As Control)
                If Not TypeOf value Is IDataGridViewEditingControl Then MyBase.Add(value) : Exit Sub
                If Panel Is Nothing Then
                    Panel = New Panel() With {.Visible = False}
                    AddHandler Panel.ControlRemoved, Sub() _grid.ShowEditPanel()
                    MyBase.Add(Panel)
                End If
                Panel.Controls.Clear()
                value.Dock = DockStyle.Fill
                Panel.Controls.Add(value)
            End Sub
        End Class

        Protected Overrides Sub OnEditingControlShowing(ByVal e As DataGridViewEditingControlShowingEventArgs)
            If _comboEditor IsNot Nothing Then
                RemoveHandler _comboEditor.SelectedIndexChanged, AddressOf ComboEditorChanged
                RemoveHandler _comboEditor.DropDown, AddressOf ComboEditorPopup
                _comboEditor = Nothing
            End If
            Dim pe As DataGridViewPopButtonEditingControl = TryCast(e.Control, DataGridViewPopButtonEditingControl)
            If pe IsNot Nothing AndAlso Not _popEditors.Contains(pe) Then
                _popEditors.Add(pe)
                AddHandler pe.Popup, Sub(s As Object, a As BtnPopupEventArgs) RaiseEvent popup(Me, a)
                AddHandler pe.popClear, Sub(r As Integer, c As Integer) RaiseEvent popClear(r, c)
            End If
            Dim cb As ComboBox = TryCast(e.Control, ComboBox)
            If cb IsNot Nothing Then
                _comboEditor = cb
                ' 下拉框带着项的显示/值成员（Mono 的 Items 列不给）：窗体换上自己的 DataSource 后即可设 SelectedValue（uo_DataFilter 的比较符列）
                cb.DisplayMember = "Text" : cb.ValueMember = "Item"
                cb.DropDownStyle = If(_inputCols.Contains(CurrentCell.OwningColumn), ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
                ' Mono 只按格式化文字在框中找选项（找不到 CboItem），单元格的项由这里选中，否则框为空，结束编辑时单元格被清空
                For i As Integer = 0 To cb.Items.Count - 1
                    If TypeOf cb.Items(i) Is CboItem AndAlso CStr(CType(cb.Items(i), CboItem).Item & "") = CStr(CurrentCell.Value & "") Then cb.SelectedIndex = i : Exit For
                Next
                AddHandler cb.SelectedIndexChanged, AddressOf ComboEditorChanged
                If Not _listCols.Contains(CurrentCell.OwningColumn) Then AddHandler cb.DropDown, AddressOf ComboEditorPopup
            End If
            MyBase.OnEditingControlShowing(e)
            ShowEditPanel()
        End Sub

        ''' <summary>没有用 SetDropDown 给出选项的下拉列：打开下拉即发出 popup，由窗体弹出选择（frmDgn_AttchFldJoin 的字段列）</summary>
        Private Sub ComboEditorPopup(ByVal sender As Object, ByVal e As EventArgs)
            If CurrentCell Is Nothing OrElse EditingControl IsNot sender Then Exit Sub
            Dim row As Integer = CurrentCell.RowIndex, col As Integer = CurrentCell.ColumnIndex
            BeginInvoke(New MethodInvoker(Sub()
                                              CType(sender, ComboBox).DroppedDown = False
                                              RaisePopup(row, col)
                                          End Sub))
        End Sub

        ''' <summary>
        ''' 用户在框中选了一项（鼠标或键盘；Mono 的键盘选择不发出 SelectionChangeCommitted）：写入单元格并发出 SelectedIndexChanged；
        ''' 是/否列选了 True 或 False 同勾选框的点击，也发出 CellContentClick（表设计器“必填”改后即可设“必填条件”）
        ''' </summary>
        Private Sub ComboEditorChanged(ByVal sender As Object, ByVal e As EventArgs)
            If _fillingEditor OrElse CurrentCell Is Nothing OrElse _comboEditor Is Nothing OrElse EditingControl IsNot _comboEditor OrElse _comboEditor.SelectedIndex < 0 Then Exit Sub
            Dim it As CboItem = CboItem.FromObject(_comboEditor.SelectedItem)
            CurrentCell.Value = it.Item
            RaiseEvent SelectedIndexChanged(CurrentCell.RowIndex, RealColumnIndex(CurrentCell.ColumnIndex), it.Item, it.Text)
            If TypeOf it.Item Is Boolean AndAlso CurrentCell IsNot Nothing Then OnCellContentClick(New DataGridViewCellEventArgs(CurrentCell.ColumnIndex, CurrentCell.RowIndex))
        End Sub

        Protected Overrides Sub OnCellValidating(ByVal e As DataGridViewCellValidatingEventArgs)
            Dim c As DataGridViewComboBoxColumn = TryCast(Columns(e.ColumnIndex), DataGridViewComboBoxColumn)
            If c IsNot Nothing AndAlso _inputCols.Contains(c) Then
                Dim s As String = CStr(e.FormattedValue & "")
                ItemValue(c, s)
                Dim ed As ComboBox = TryCast(EditingControl, ComboBox)
                If ed IsNot Nothing AndAlso ed.FindStringExact(s) < 0 AndAlso s <> "" Then ed.Items.Add(New CboItem(s, s))
            End If
            MyBase.OnCellValidating(e)
        End Sub

        Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellEndEdit(e)
            ShowEditPanel()
        End Sub

        Protected Overrides Sub OnDataError(ByVal displayErrorDialogIfNoHandler As Boolean, ByVal e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
            MyBase.OnDataError(False, e)
        End Sub

        Protected Overrides Sub OnScroll(ByVal e As ScrollEventArgs)
            MyBase.OnScroll(e)
            RaiseEvent GridScroll(e)
        End Sub

        ''' <summary>列宽可设为 0，0 隐藏该列，同 AddCol（Mono 的 Width 小于 MinimumWidth 时抛出，故把列宽下限放到 0）</summary>
        Protected Overrides Sub OnColumnAdded(ByVal e As DataGridViewColumnEventArgs)
            Dim f As Reflection.FieldInfo = GetType(DataGridViewColumn).GetField("minimumWidth", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If f IsNot Nothing Then f.SetValue(e.Column, 0)
            Dim ck As DataGridViewCheckBoxCell = TryCast(e.Column.CellTemplate, DataGridViewCheckBoxCell)
            If ck IsNot Nothing AndAlso ck.GetType() Is GetType(DataGridViewCheckBoxCell) Then e.Column.CellTemplate = New TickCell() With {.ThreeState = ck.ThreeState}
            MyBase.OnColumnAdded(e)
        End Sub

        Protected Overrides Sub OnColumnWidthChanged(ByVal e As DataGridViewColumnEventArgs)
            MyBase.OnColumnWidthChanged(e)
            If e.Column.Width = 0 AndAlso e.Column.InheritedAutoSizeMode <> DataGridViewAutoSizeColumnMode.Fill Then e.Column.Visible = False
            RaiseEvent ColumnWidthChanged(e.Column.Index, e.Column.Name, e.Column.HeaderText, e.Column.Width)
        End Sub

        Protected Overrides Sub OnRowHeadersWidthChanged(ByVal e As EventArgs)
            MyBase.OnRowHeadersWidthChanged(e)
            RaiseEvent RowHeadersWidthChanged(RowHeadersWidth)
        End Sub
#End Region
    End Class
End Namespace
