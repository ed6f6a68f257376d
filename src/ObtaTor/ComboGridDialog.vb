' Declares the fields and construction of a Metro-styled dialog derived from BaseDialogForm, whose
' controls are grouped under a main tab control with basic, field, barcode, advanced,
' info-collection, signature, OCR and scan-fill pages, most of them built around grids, check
' boxes and radio buttons. Besides the controls, it keeps per-dialog working state: the current
' field, table and table collection, a standard type and name, repositories, a cache of standard
' lists, a field lookup and the grid editing controls being used. The constructor must run
' InitializeComponent before any control field is touched, because the fields stay Nothing until
' it creates them. Dispose releases the component container and then hands off to the base form.
Imports VB = Microsoft.VisualBasic

Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class ComboGridDialog
    Inherits ObtaTor.BaseDialogForm

    ''' <summary>
    ''' Holds the form's non-visual components; Dispose below releases it only when disposing is
    ''' True and it was actually created.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is declared WithEvents, so handlers bound with Handles clauses follow
    ''' the field: assigning a new control to it moves those handlers to the new instance.
    ''' </summary>
    Private WithEvents RefreshCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents OkButton As MetroFramework.Controls.MetroButton
    ''' <summary>
    ''' Shadows hides the inherited Form.CancelButton property inside this class, so code here that
    ''' says CancelButton gets this MetroButton field, not the form's Escape-key button property.
    ''' </summary>
    Private Shadows WithEvents CancelButton As MetroFramework.Controls.MetroButton
    ''' <summary>
    ''' The form uses the project's own grid type here and for the barcode, info-collection, OCR,
    ''' dynamic, list and scan-fill grids, rather than a plain DataGridView.
    ''' </summary>
    Private WithEvents AutoIdGrid As ControlLibrary.MyGrid
    Private WithEvents AutoIdFieldGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents AutoIdGenRadioOne As MetroFramework.Controls.MetroRadioButton
    Private WithEvents AutoIdGenRadioTwo As MetroFramework.Controls.MetroRadioButton
    Private WithEvents AutoIdGenRadioZero As MetroFramework.Controls.MetroRadioButton
    Private WithEvents NoBindNoIdCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents NewIdBindChangeCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents AutoIdGenPanel As System.Windows.Forms.Panel
    Private WithEvents AutoIdGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents AutoIdPanel As System.Windows.Forms.Panel
    Private WithEvents BasicTabPage As System.Windows.Forms.TabPage
    Private WithEvents MainTabControl As System.Windows.Forms.TabControl
    Private WithEvents SelectStdButton As MetroFramework.Controls.MetroButton
    Private WithEvents ClearStdButton As MetroFramework.Controls.MetroButton
    Private WithEvents StdNameTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents FieldTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents FieldTabPage As System.Windows.Forms.TabPage
    Private WithEvents BarcodeTabPage As System.Windows.Forms.TabPage
    Private WithEvents BarcodeGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents BarcodeBindGrid As ControlLibrary.MyGrid
    Private WithEvents UseTypeGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents UseTypeOneRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents UseTypeTwoRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents Label4 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label3 As MetroFramework.Controls.MetroLabel
    Private WithEvents AdvancedTabPage As System.Windows.Forms.TabPage
    Private WithEvents Label5 As MetroFramework.Controls.MetroLabel
    Private WithEvents InitAutoIdButton As MetroFramework.Controls.MetroButton
    Private WithEvents PageInfoCollection As System.Windows.Forms.TabPage
    Private WithEvents InfoCollectionGrid As ControlLibrary.MyGrid
    Private WithEvents InputStrCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents DropDownMiaCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents PageSignature As System.Windows.Forms.TabPage
    Private WithEvents SignPadCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents Label6 As MetroFramework.Controls.MetroLabel
    Private WithEvents SignTree As ControlLibrary.MyTree
    Private WithEvents HwCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents Label7 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents ContainFldNameCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents MatchBarcodeButton As MetroFramework.Controls.MetroButton
    Private WithEvents PageOcr As System.Windows.Forms.TabPage
    Private WithEvents OcrTabControl As System.Windows.Forms.TabControl
    Private WithEvents OcrMainTabPage As System.Windows.Forms.TabPage
    Private WithEvents OcrMainComboBox As MetroFramework.Controls.MetroComboBox
    Private WithEvents OcrMainLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents OcrMainGrid As ControlLibrary.MyGrid
    Private WithEvents OcrDetailTabPage As System.Windows.Forms.TabPage
    Private WithEvents OcrDetailComboBox As MetroFramework.Controls.MetroComboBox
    Private WithEvents MetroLabel2 As MetroFramework.Controls.MetroLabel
    Private WithEvents OcrDetailGrid As ControlLibrary.MyGrid
    Private WithEvents MatchOcrMainButton As MetroFramework.Controls.MetroButton
    Private WithEvents MatchOcrDetailButton As MetroFramework.Controls.MetroButton
    Private WithEvents DynamicPanel As System.Windows.Forms.Panel
    Private WithEvents DynamicGrid As ControlLibrary.MyGrid
    Private WithEvents ListGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents DistinctFromSelfCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents NoMatchListCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ListAutoPopupComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents MetroLabel1 As MetroFramework.Controls.MetroLabel
    Private WithEvents MatchButton As MetroFramework.Controls.MetroButton
    Private WithEvents ListMiaCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ListMultiCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ListGrid As ControlLibrary.MyGrid
    Private WithEvents TreeGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents TreeAutoPopupComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents MetroLabel3 As MetroFramework.Controls.MetroLabel
    Private WithEvents TreeMiaCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents CheckDescendantCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents TreeMultiSelCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents GroupBox2 As ControlLibrary.MyGroupBox
    Private WithEvents TreeFillOneRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents TreeFillTwoRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents ReturnGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents RadioKey As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RadioText As MetroFramework.Controls.MetroRadioButton
    Private WithEvents NoMatchTreeCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents DynamicSplitContainer As System.Windows.Forms.SplitContainer
    Private WithEvents LimitExpandCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ScanFillTabPage As System.Windows.Forms.TabPage
    Private WithEvents MetroLabel5 As MetroFramework.Controls.MetroLabel
    Private WithEvents OuterLinkCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents LinkTmpTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents MetroLabel4 As MetroFramework.Controls.MetroLabel
    Private WithEvents ScanFillGrid As ControlLibrary.MyGrid
    Private WithEvents DeleteButton As MetroFramework.Controls.MetroButton
    Private WithEvents AddButton As MetroFramework.Controls.MetroButton
    Private WithEvents LinkTmpButton As MetroFramework.Controls.MetroButton
    Private WithEvents SeparatorTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents MetroLabel6 As MetroFramework.Controls.MetroLabel
    Private WithEvents MergeFillCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents SortByNodeCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ListDropdownCheck As MetroFramework.Controls.MetroCheckBox
    Private WithEvents FillDirectRightCheck As MetroFramework.Controls.MetroCheckBox

#Region "Const"
    Const _maxFieldWidth As Short = 751
    Const _rowHeight As Short = 170
    Const _maxRowCount As Short = 700
    Const _minRowCount As Short = 100
#End Region

    '欄位
    Private _currentField As ESRtField
    '資料表
    Private _currentTable As ESRtTable
    '資料表集合
    Private _tables As ESRtTables

    ''' <summary>
    ''' Created as the field is initialised, so each dialog instance has its own repository from
    ''' construction onward.
    ''' </summary>
    Private _fieldRepo As New ESRtFieldRepo()
    '標準標籤類別
    Private _stdType As CESEnum_StdType
    '標準名稱
    Private _stdName As String
    ''' <summary>
    ''' These three strings have no initializer, so they are Nothing until assigned, unlike
    ''' _bindRtfIds and _currentTemplateId, which start as empty strings.
    ''' </summary>
    Private _autoNumberCode As String
    Private _lastLinkText As String
    Private _dtNameList As String

    ''' <summary>
    ''' Starts at -1 rather than the Integer default of 0.
    ''' </summary>
    Private _currentRow As Integer = -1

    '標準資料表
    Private _listCache As Dictionary(Of String, ESStdList) = New Dictionary(Of String, ESStdList)

    '儲存使用者DataGridViewComboBoxedit因為有BugFix須再Edit狀態下才設定Datasource
    Private _comboEditingControl As System.Windows.Forms.DataGridViewComboBoxEditingControl

    '儲存使用者DataGridViewPopButtonEditingControl
    Private _popButtonEditingControl As ControlLibrary.DataGridViewPopButtonEditingControl

    ''' <summary>
    ''' _autoId is set to Nothing explicitly, which is the same as its default; code reading it must
    ''' allow for no auto-id having been loaded yet.
    ''' </summary>
    Private _autoId As ESStdAutoId = Nothing

    ''' <summary>
    ''' Like _fieldRepo, each dialog instance gets its own repository, created at construction.
    ''' </summary>
    Private _autoIdRepo As New ESStdAutoIdRepo()

    ''' <summary>
    ''' Starting as an empty string rather than Nothing lets string operations on it run before
    ''' anything is assigned.
    ''' </summary>
    Private _bindRtfIds As String = ""

    ''' <summary>
    ''' Both flags start False, which matches the Boolean default, so the initializers only make the
    ''' starting state explicit.
    ''' </summary>
    Private _hasOtherTables As Boolean = False
    Private _isBuiltInBarcode As Boolean = False

    ''' <summary>
    ''' Starts empty, so this value is never Nothing, even before any template is chosen.
    ''' </summary>
    Private _currentTemplateId As String = ""

    ''' <summary>
    ''' Created up front like _listCache, so the dictionary exists for the dialog's whole lifetime
    ''' and lookups on it never meet Nothing, even before any entries are added.
    ''' </summary>
    Private _fieldLookup As Dictionary(Of String, String) = New Dictionary(Of String, String)

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger treat the constructor as non-user code, so with Just
    ''' My Code enabled it is stepped over.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True on an explicit Dispose call and False on finalization; managed
        ' components are released only in the first case, and the null check covers a form whose
        ' container was never created.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' The base call runs whether or not the container was disposed, so the form's own window
        ' and resources are always released.
        MyBase.Dispose(disposing)
    End Sub
End Class
End Namespace
