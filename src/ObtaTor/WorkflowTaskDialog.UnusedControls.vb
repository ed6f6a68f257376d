Namespace ObtaTor
Partial Class WorkflowTaskDialog
    Inherits BaseDialogForm

    Private WithEvents FlagOption As System.Windows.Forms.RadioButton
    Private WithEvents RemindOption As System.Windows.Forms.RadioButton
    Private WithEvents DownloadTitlePanel As System.Windows.Forms.Panel
    Private WithEvents DownloadNumberBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents RemindTextBox As MetroFramework.Controls.MetroTextBox
End Class
End Namespace
