Namespace ObtaTor
    ''' <summary>
    ''' Base of the library's dialogs (written as BaseDialogForm, ObtaTor.BaseDialogForm and
    ''' ExcelUI.BaseDialogForm in the forms). On load each control's Tag resource key becomes its
    ''' caption through DpiScaler; ShowAndReturn shows the dialog modally.
    ''' </summary>
    Public Class BaseDialogForm
        Inherits MetroFramework.Forms.MetroForm

        ''' <summary>Shows the dialog modally and returns how it was closed.</summary>
        Public Function ShowAndReturn() As DialogResult
            Return ShowDialog()
        End Function

        Protected Overrides Sub OnLoad(e As EventArgs)
            If Not DesignMode Then DpiScaler.ApplyDpiScaling(Me)
            MyBase.OnLoad(e)
        End Sub
    End Class
End Namespace
