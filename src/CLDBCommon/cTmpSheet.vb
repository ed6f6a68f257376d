Namespace CLDBCommon
    ''' <summary>One sheet of a template and whether it is protected.</summary>
    Public Class cTmpSheet
        ''' <summary>The sheet's number in its template (es_tmp_sheet.OrdNo).</summary>
        Public Id As Integer
        Public Name As String = ""
        Public IfProtect As Boolean
    End Class
End Namespace
