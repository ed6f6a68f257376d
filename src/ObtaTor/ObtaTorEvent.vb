' Exposes shared events, each fired by a matching Raise method, so any code can signal re-login or
' query cell selection, paper-size support or Excel state without holding a handler reference.
Namespace ObtaTor
Public Class ObtaTorEvent

#Region "ReLogin"

    Public Shared Event ReLogin()
    Public Shared Sub RaiseEventReLogin()
        RaiseEvent ReLogin()
    End Sub
#End Region

#Region "OpenCellSelector"

    ''' <summary>
    ''' ByRef arguments let a handler write back a result; with no handler attached, the value stays
    ''' as the caller passed it.
    ''' </summary>
    Public Shared Event OpenCellSelector(ByRef address As String)
    Public Shared Sub RaiseEventOpenCellSelector(ByRef address As String)
        RaiseEvent OpenCellSelector(address)
    End Sub
#End Region

    Public Shared Event IsSupportPaperSize(ByVal paperNo As Integer, ByRef ans As Boolean)
    Public Shared Sub RaiseEventIsSupportPaperSize(ByVal paperNo As Integer, ByRef ans As Boolean)
        RaiseEvent IsSupportPaperSize(paperNo, ans)
    End Sub

    Public Shared Event EnableExcel(ByVal enable As Boolean, ByRef ans As Boolean)
    Public Shared Sub RaiseEventEnableExcel(ByVal enable As Boolean, ByRef ans As Boolean)
        RaiseEvent EnableExcel(enable, ans)
    End Sub

End Class
End Namespace
