Namespace CLDBCommon
    ''' <summary>A form control (check or option boxes) standard: its items from fixed values or a data-table field.</summary>
    Public Class ESStdFormControl
        Inherits ESStdDropdown
        Public ControlType As Integer
        Public MaxOfRow As Integer
    End Class
End Namespace
