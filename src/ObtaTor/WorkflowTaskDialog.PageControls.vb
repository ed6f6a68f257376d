Namespace ObtaTor
Partial Friend Class WorkflowTaskDialog
    Inherits BaseDialogForm

    Private WithEvents AfterReceiptRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents PeriodNumBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents PeriodUnitCombo As ControlLibrary.MyNoEditCbo
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Private WithEvents NoDeadlineRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents FixedTimeRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents PeriodRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents FixedTimePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents FixedDatePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents PeriodTimePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents InTurnRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents TogetherRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents AnyOneRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents FieldDeadlineRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents AfterReceiptNumBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents AfterReceiptUnitCombo As ControlLibrary.MyNoEditCbo
    Private WithEvents Label3 As MetroFramework.Controls.MetroLabel
    Private WithEvents NoticeTab As System.Windows.Forms.TabPage
    Private WithEvents Label4 As MetroFramework.Controls.MetroLabel
    Private WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents RemindTimePanel As System.Windows.Forms.Panel
    Private WithEvents Panel4 As System.Windows.Forms.Panel
    Private WithEvents Panel5 As System.Windows.Forms.Panel
    Private WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents FieldToolPanel As System.Windows.Forms.Panel
    Private WithEvents ComboBox8 As ControlLibrary.MyNoEditCbo
    Private WithEvents Panel13 As System.Windows.Forms.Panel
    Private WithEvents OtherTab As System.Windows.Forms.TabPage
    Private WithEvents MailGroupBox As ControlLibrary.MyGroupBox
    Friend WithEvents NoticePage1 As System.Windows.Forms.TabPage
    Friend WithEvents NoticePage2 As System.Windows.Forms.TabPage
    Friend WithEvents NoticePage3 As System.Windows.Forms.TabPage
    Friend WithEvents NoticePage4 As System.Windows.Forms.TabPage
    Friend WithEvents NoticePage5 As System.Windows.Forms.TabPage
    Friend WithEvents NoticePage6 As System.Windows.Forms.TabPage
End Class
End Namespace
