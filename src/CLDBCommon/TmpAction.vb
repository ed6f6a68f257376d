Namespace CLDBCommon
    ''' <summary>
    ''' A click action of a template on a field or shape (ObjName on SheetName): jump to a cell or
    ''' field, new form of another template, run a rule or operation group, save, print or close.
    ''' Target is the cell, template id, rule id or group id the type needs.
    ''' </summary>
    Public Class TmpAction
        Public ObjType As CESEnum_TmpActObjType
        Public ObjName As String = ""
        Public SheetName As String = ""
        Public Trigger As CESEnum_TmpActTrigger
        Public Type As CESEnum_TmpActType
        Public Target As String = ""
        Public JumpType As CESEnum_TmpActJumpType
        Public TargetFieldName As String = ""
        Public TriggerLink As Boolean
    End Class
End Namespace
