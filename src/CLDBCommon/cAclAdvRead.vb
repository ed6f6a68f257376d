Namespace CLDBCommon
    ''' <summary>The read part of a right: scope and the filters narrowing it.</summary>
    Public Class cAclAdvRead
        Public ReadScope As CESEnum_TmpReadScope
        Public PartInProc, FillBySub, FillBySuper As Boolean
        Public ByFlds As String = ""
        Public ExpSpec As String = ""
        Public ExpDesc As String = ""
        Public ExpDts As String = ""
        Public ExpJoinCond As String = ""
    End Class
End Namespace
