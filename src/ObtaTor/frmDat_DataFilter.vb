Namespace ObtaTor
    ''' <summary>
    ''' The data-filter picker SelectionDialogs.SelectDataFilter opens (nothing calls it yet).
    ''' Declared for the build; the filters area (issue 11) writes it or points the caller elsewhere.
    ''' </summary>
    Public Class frmDat_DataFilter
        Inherits BaseDialogForm

        Public Overloads Function ShowAndReturn(ByVal target As String, ByVal type As CESEnum_DataTvType, ByVal allInfo As Object, ByRef resHash As String) As DialogResult
            Throw New NotImplementedException()
        End Function
    End Class
End Namespace
