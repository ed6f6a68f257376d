Namespace ObtaTor
Partial Friend Class WorkflowTaskDialog
    Inherits ObtaTor.BaseDialogForm

    Private _currentTask As cWfTask = New cWfTask
    Private _workflowRepo As cWorkflowRepo = New cWorkflowRepo
    Private _authTypes As String() = New String(6) {}
    Private _workflowFields As WorkflowFields = New WorkflowFields
    Private _selectedField As String = ""
    Private _executorId As String = ""
    Private _startUserId As String = ""
    Private _inputValue As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Call Me.InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _components IsNot Nothing Then _components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents ActionButton As MetroFramework.Controls.MetroButton
    Private WithEvents SecondaryButton As MetroFramework.Controls.MetroButton
    Private WithEvents TitleLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents SubtitleLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents ModeComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents EnabledCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents OptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ToggleCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents SwitchCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ActiveCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents VisibleCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents DetailsGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents ReadOnlyCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents FilterComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents HintLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents StatusLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents OptionsGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents NameTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents GeneralTab As TabPage
    Private WithEvents RequiredCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents TypeComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents DescriptionTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents CategoryComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents ArchivedCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents HiddenCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents LockedCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents PublicCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents CaptionLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents NoteLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents ContentPanel As Panel
    Private WithEvents ErrorLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents CountLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents FooterPanel As Panel
    Private WithEvents SortComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents ExpandCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents SelectAllCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents InvertCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ResetButton As MetroFramework.Controls.MetroButton
    Private WithEvents LayoutComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents PathLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents DateLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents FiltersGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents ActionsGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents SummaryLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents AdvancedTab As TabPage
    Private WithEvents MasterCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents PrimaryRadioButton As MetroFramework.Controls.MetroRadioButton
    Private WithEvents SecondaryRadioButton As MetroFramework.Controls.MetroRadioButton
    Private WithEvents SearchTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents ViewComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents SidePanel As Panel
    Private WithEvents PathTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents TriStateCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents SourceComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents HeaderGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents FooterGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents HistoryTab As TabPage
    Private WithEvents AmountTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents BrowseButton As MetroFramework.Controls.MetroButton
    Private WithEvents LogTab As TabPage
    Private WithEvents UserLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents VersionLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents ItemsGrid As ControlLibrary.MyGrid
    Private WithEvents DetailsGrid As ControlLibrary.MyGrid
    Private WithEvents ReportsTab As TabPage
    Private WithEvents SelectionGrid As ControlLibrary.MyGrid
    Private WithEvents SettingsTab As TabPage
    Private WithEvents EnableLoggingCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents EmailTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents PhoneTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents SaveButton As MetroFramework.Controls.MetroButton
    Private WithEvents MixedCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents IndeterminateCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents PreviewTab As TabPage
    Private WithEvents MainTabControl As TabControl
    Private WithEvents TotalLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents ModifiedLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents PriorityComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents StateComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents SelectionCheckBox As CheckBox
    Private WithEvents ExcludeCheckBox As CheckBox
    Private WithEvents DefaultRadioButton As RadioButton
End Class
End Namespace
