Namespace CLDBCommon
    ''' <summary>How a standard tree is built: by grade fields, by a code split into levels, or by key and parent key.</summary>
    Public Enum CESEnum_TreeStyle
        esGrade = 0
        Grade = 0
        ESC_TreeStyle_Grade = 0
        StdTreeName = 0
        esRecursive = 1
        Code = 1
        ESC_TreeStyle_Sys = 1
        StdCodeDivide = 1
        esRelation = 2
        StdListFldValue = 2
        MultiCol1 = 3
        MultiCol2 = 4
    End Enum
End Namespace
