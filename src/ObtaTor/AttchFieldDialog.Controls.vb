Namespace ObtaTor
Partial Class AttchFieldDialog
    Inherits ObtaTor.BaseDialogForm

    Private WithEvents FieldGrid As ControlLibrary.MyGrid
    Private WithEvents FieldsTab As System.Windows.Forms.TabPage
    Private WithEvents TableGrid As ControlLibrary.MyGrid
    Private WithEvents AllTablesLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents TablesTab As System.Windows.Forms.TabPage
    Private WithEvents Divider2 As MetroFramework.Controls.MetroLabel
    Private WithEvents GroupIcon As System.Windows.Forms.PictureBox
    Private WithEvents GroupCaption As MetroFramework.Controls.MetroLabel
    Private WithEvents GroupPanel As System.Windows.Forms.Panel
    Private WithEvents GroupTab As System.Windows.Forms.TabPage
    Private WithEvents OrderNoCombo1 As ControlLibrary.MyNoEditCbo
    Private WithEvents OrderTypeCombo1 As ControlLibrary.MyNoEditCbo
    Private WithEvents OrderNoCombo2 As ControlLibrary.MyNoEditCbo
    Private WithEvents OrderTypeCombo2 As ControlLibrary.MyNoEditCbo
    Private WithEvents OrderNoCombo3 As ControlLibrary.MyNoEditCbo
    Private WithEvents OrderTypeCombo3 As ControlLibrary.MyNoEditCbo
    Private WithEvents Divider1 As MetroFramework.Controls.MetroLabel
    Private WithEvents FieldLabel0 As MetroFramework.Controls.MetroLabel
    Private WithEvents FieldLabel1 As MetroFramework.Controls.MetroLabel
    Private WithEvents FieldLabel2 As MetroFramework.Controls.MetroLabel
    Private WithEvents OrderIcon As System.Windows.Forms.PictureBox
    Private WithEvents OrderCaption As MetroFramework.Controls.MetroLabel
    Private WithEvents OrderPanel As System.Windows.Forms.Panel
    Private WithEvents OrderTab As System.Windows.Forms.TabPage
    Private WithEvents MainTabs As System.Windows.Forms.TabControl
    Private WithEvents TableTree As ControlLibrary.MyNewTree
    Private WithEvents TreeIcons As System.Windows.Forms.ImageList
    Private WithEvents LogoImage As System.Windows.Forms.PictureBox
    Private WithEvents GroupNoCombo As ControlLibrary.MyNoEditCbo
    Private WithEvents GroupOrderTypeCombo As ControlLibrary.MyNoEditCbo
    Private WithEvents OrderNoCombo As ControlLibrary.MyNoEditCbo
    Private WithEvents OrderTypeCombo As ControlLibrary.MyNoEditCbo
    Private WithEvents TabPanel As System.Windows.Forms.Panel
    Private WithEvents TreePopupMenu As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreePopupItem0 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreePopupItem1 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreePopupItem2 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreePopupItem3 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreePopupItem4 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreePopupItem5 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreePopupItem6 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreePopupItem7 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreePopupItem8 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreePopupItem9 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreeActionMenu As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuBar As System.Windows.Forms.MenuStrip
End Class
End Namespace
