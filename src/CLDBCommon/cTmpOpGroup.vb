Namespace CLDBCommon
    ''' <summary>
    ''' An operation group of a template: ordered rules and six form-operation flags in FormOp
    ''' (0 save, 1 temporary save, 2 print, 3 kept, 4 lock, 5 unlock; "1" = on).
    ''' </summary>
    Public Class cTmpOpGroup
        Public OpGroupId As Integer
        Public OpGroupName As String = ""
        Public RtId As String = ""
        Public FormOp As String = ""
        Public Rules As New cTmpOpGroupRules
        Public CreUid As Integer
        Public CreUName As String = ""
        Public CreTime As Date
        Public UpdUid As Integer
        Public UpdUName As String = ""
        Public UpdTime As Date
    End Class
End Namespace
