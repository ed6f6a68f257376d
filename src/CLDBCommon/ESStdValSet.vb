Namespace CLDBCommon
    ''' <summary>The fixed values of a dropdown, form control or tree, in order (Item is 0-based).</summary>
    Public Class ESStdValSet
        Inherits List(Of ESStdValItem)

        Public Overloads Sub Add(ByVal item As ESStdValItem)
            MyBase.Add(item)
        End Sub

        Public Overloads Sub Add(ByVal Val As String, Optional ByVal Key As String = "", Optional ByVal Fkey As String = "")
            MyBase.Add(New ESStdValItem With {.Val = Val, .Key = Key, .Fkey = Fkey})
        End Sub
    End Class
End Namespace
