Namespace CLDBCommon
    ''' <summary>Tasks of a workflow, looked up by index or by task name.</summary>
    Public Class cWfTasks
        Inherits List(Of cWfTask)

        Default Public Overloads ReadOnly Property Item(ByVal tName As String) As cWfTask
            Get
                Return Find(Function(t) Not t.IfDel AndAlso String.Equals(t.TName, tName, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class
End Namespace
