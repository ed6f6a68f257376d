Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class AttchFieldDialog
    Inherits ObtaTor.BaseDialogForm

    Private _components As System.ComponentModel.IContainer

    Private WithEvents BackButton As System.Windows.Forms.ToolStripButton
    Private WithEvents BackSeparator As ToolStripSeparator
    Private WithEvents FieldsButton As System.Windows.Forms.ToolStripButton
    Private WithEvents FieldsSeparator As ToolStripSeparator
    Private WithEvents PropButton As System.Windows.Forms.ToolStripButton
    Private WithEvents PropSeparator As ToolStripSeparator
    Private WithEvents LinkButton As System.Windows.Forms.ToolStripButton
    Private WithEvents LinkSeparator As ToolStripSeparator
    Private WithEvents UpButton As System.Windows.Forms.ToolStripButton
    Private WithEvents UpSeparator As ToolStripSeparator
    Private WithEvents DownButton As System.Windows.Forms.ToolStripButton
    Private WithEvents DownSeparator As ToolStripSeparator
    Private WithEvents RefInfoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents RefInfoSeparator As ToolStripSeparator
    Private WithEvents DeleteButton As System.Windows.Forms.ToolStripButton
    Private WithEvents DeleteSeparator As ToolStripSeparator
    Private WithEvents CreateButton As System.Windows.Forms.ToolStripButton
    Private WithEvents CreateSeparator As ToolStripSeparator
    Private WithEvents SaveButton As System.Windows.Forms.ToolStripButton
    Private WithEvents TableNameTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents CreatedCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents StyleComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents ExtDownCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ExtRightCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label3 As MetroFramework.Controls.MetroLabel
    Private WithEvents Frame3 As ControlLibrary.MyGroupBox
    Private WithEvents Frame2 As ControlLibrary.MyGroupBox
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Private WithEvents TabPage0 As System.Windows.Forms.TabPage
    Friend WithEvents FieldGrid As ControlLibrary.MyGrid
    Friend WithEvents FieldsTab As System.Windows.Forms.TabPage
    Friend WithEvents TableGrid As ControlLibrary.MyGrid
    Friend WithEvents Label21 As MetroFramework.Controls.MetroLabel
    Friend WithEvents OrderTab As System.Windows.Forms.TabPage
    Friend WithEvents Divider2 As MetroFramework.Controls.MetroLabel
    Friend WithEvents OrderTypeIcon1 As System.Windows.Forms.PictureBox
    Friend WithEvents OrderNoCaption1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents OrdersPanel As System.Windows.Forms.Panel
    Friend WithEvents OrdersTab As System.Windows.Forms.TabPage
    Friend WithEvents OrdNoCombo1 As ControlLibrary.MyNoEditCbo
    Friend WithEvents OrdTypeCombo1 As ControlLibrary.MyNoEditCbo
    Friend WithEvents OrdNoCombo2 As ControlLibrary.MyNoEditCbo
    Friend WithEvents OrdTypeCombo2 As ControlLibrary.MyNoEditCbo
    Friend WithEvents OrdNoCombo3 As ControlLibrary.MyNoEditCbo
    Friend WithEvents OrdTypeCombo3 As ControlLibrary.MyNoEditCbo
    Friend WithEvents Divider1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents FieldLabel0 As MetroFramework.Controls.MetroLabel
    Friend WithEvents FieldLabel1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents FieldLabel2 As MetroFramework.Controls.MetroLabel
    Friend WithEvents FirstImage As System.Windows.Forms.PictureBox
    Friend WithEvents FirstLabel8 As MetroFramework.Controls.MetroLabel
    Friend WithEvents GroupPanel As System.Windows.Forms.Panel
    Friend WithEvents GroupTab As System.Windows.Forms.TabPage
    Friend WithEvents MainTabs As System.Windows.Forms.TabControl
    Friend WithEvents GroupTree As ControlLibrary.MyNewTree
    Friend WithEvents TreeIcons As System.Windows.Forms.ImageList
    Friend WithEvents HeaderImage As System.Windows.Forms.PictureBox
    Friend WithEvents GroupNoCombo As ControlLibrary.MyNoEditCbo
    Friend WithEvents GroupOrdTypeCombo As ControlLibrary.MyNoEditCbo
    Friend WithEvents OrdNoCombo As ControlLibrary.MyNoEditCbo
    Friend WithEvents OrdTypeCombo As ControlLibrary.MyNoEditCbo
    Friend WithEvents TabPanel As System.Windows.Forms.Panel
    Friend WithEvents TreePopMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreePopMenu0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreePopMenu1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreePopMenu2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreePopMenu3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreePopMenu4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreePopMenu5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreePopMenu6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreePopMenu7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreePopMenu8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreePopMenu9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeActionMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents HiddenRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents VisibleRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents AliasTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents Label4 As MetroFramework.Controls.MetroLabel
    Friend WithEvents SheetNameCombo As ControlLibrary.MyNoEditCbo
    Friend WithEvents RequiredGroup As ControlLibrary.MyGroupBox
    Friend WithEvents RequiredCheckBox As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents Label5 As MetroFramework.Controls.MetroLabel
    Friend WithEvents UncreateButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TreeContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TreeMenuItem0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupGrid As ControlLibrary.MyGrid
    Friend WithEvents AddGroupButton As MetroFramework.Controls.MetroButton
    Friend WithEvents MoveGroupDownButton As MetroFramework.Controls.MetroButton
    Friend WithEvents MoveGroupUpButton As MetroFramework.Controls.MetroButton
    Friend WithEvents RemoveGroupButton As MetroFramework.Controls.MetroButton
    Friend WithEvents FieldSearchBox As ControlLibrary.SearchBoxControl
    Friend WithEvents TableSearchBox As ControlLibrary.SearchBoxControl
    Friend WithEvents MultiSelectCheckBox As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents TabNameLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents Label7 As MetroFramework.Controls.MetroLabel
    Friend WithEvents Label8 As MetroFramework.Controls.MetroLabel
    Friend WithEvents TreeImages As System.Windows.Forms.ImageList
    Friend WithEvents ToolStrip As ControlLibrary.MyToolStrip
    Friend WithEvents ByRowColRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents ByDataCountRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents ShowTypeGroup As ControlLibrary.MyGroupBox
    Friend WithEvents Group As ControlLibrary.MyGroupBox
    Friend WithEvents StatisticBelowRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents StatisticAboveRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents AverageCheckBox As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents SumCheckBox As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents AttachButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AddComputeFieldItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddJoinFieldItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttachSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MetroLabel1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents LabelColorTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents NotSaveEmptyCheckBox As MetroFramework.Controls.MetroCheckBox

    Private _currentName As String
    Private _currentIndex As Integer
    Private _isDirty As Boolean
    Private _currentAlias As String
    Private Const MaxItemCount As Integer = 500
    Private _columnNames(7) As String
    Private _columnTypes(7) As String
    Private _currentNode As FormState
    Private _dataDomains As New ESDataDomains()
    Private _rtTables As New ESRtTables()
    Private _currentTable As ESRtTable
    Private _tableRepo As New ESRtTableRepo()
    Private _fieldRepo As New ESRtFieldRepo()
    Private _hasUnsavedChanges As Boolean
    Private _changeTrackingEnabled As Boolean
    Private _orderFieldIds(2) As Integer
    Private _columnIndexes(2) As Integer
    Private _deleteCollected As Boolean
    Private _domainItems As New System.Collections.ArrayList()
    Private _comboHelper As ControlLibrary.MyCbo

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal b As Boolean)
        If b Then
            If Not _components Is Nothing Then
                _components.Dispose()
            End If
        End If
        MyBase.Dispose(b)
    End Sub
End Class
