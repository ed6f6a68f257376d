Namespace ESCore3
    ''' <summary>A list of departments, parents before children; also indexed by department number.</summary>
    Public Class ESDepts
        Inherits List(Of ESDept)

        Default Public Overloads ReadOnly Property Item(ByVal no As String) As ESDept
            Get
                Return Find(Function(d) d.No = no)
            End Get
        End Property
    End Class
End Namespace
