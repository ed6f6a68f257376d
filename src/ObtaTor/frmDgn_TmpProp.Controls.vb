Namespace ObtaTor
Partial Class frmDgn_TmpProp
    Inherits BaseDialogForm

    Private WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents lblMarkTmpClassic As MetroFramework.Controls.MetroLabel
End Class
End Namespace
