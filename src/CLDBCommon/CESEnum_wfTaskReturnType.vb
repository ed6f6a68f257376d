Namespace CLDBCommon
    ''' <summary>Whether a task can send the form back, and where to.</summary>
    Public Enum CESEnum_wfTaskReturnType
        WithoutReturnProcess = 0
        Back = 1
        Application = 1
        [Goto] = 2
        AuthorCheckApp = 2
        HuiqianBack = 3
    End Enum
End Namespace
