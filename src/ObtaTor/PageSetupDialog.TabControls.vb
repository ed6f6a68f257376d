Namespace ObtaTor
Partial Class PageSetupDialog
	Inherits ObtaTor.BaseDialogForm
    Private WithEvents Grid As ControlLibrary.MyGrid
	Private WithEvents ExpressionTab As System.Windows.Forms.TabPage
	Private WithEvents OverprintCheckBox As MetroFramework.Controls.MetroCheckBox
	Private WithEvents SelectRangeButton As MetroFramework.Controls.MetroButton
	Private WithEvents PrintFieldsTextBox As System.Windows.Forms.RichTextBox
	Private WithEvents PrintFieldsGroup As System.Windows.Forms.GroupBox
	Private WithEvents InvoiceTab As System.Windows.Forms.TabPage
	Private WithEvents NotPrintFieldsCaption As MetroFramework.Controls.MetroLabel
	Private WithEvents SelectNotPrintFieldsButton As MetroFramework.Controls.MetroButton
	Private WithEvents NotPrintAreaCombo As ControlLibrary.MyNoEditCbo
	Private WithEvents NotPrintFieldsTextBox As MetroFramework.Controls.MetroTextBox
	Private WithEvents HiddenFieldsTab As System.Windows.Forms.TabPage
	Private WithEvents WebFooterTextBox As MetroFramework.Controls.MetroTextBox
	Private WithEvents WebHeaderTextBox As MetroFramework.Controls.MetroTextBox
	Private WithEvents WebFooterLabel As MetroFramework.Controls.MetroLabel
	Private WithEvents WebHeaderLabel As MetroFramework.Controls.MetroLabel
	Private WithEvents WebPrintGroup As System.Windows.Forms.GroupBox
    Private WithEvents RefreshHeightCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ClientOptionsGroup As System.Windows.Forms.GroupBox
    Private WithEvents AdvancedTab As System.Windows.Forms.TabPage
    Private WithEvents SettingsTabs As System.Windows.Forms.TabControl
End Class
End Namespace
