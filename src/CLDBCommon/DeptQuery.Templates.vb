Namespace CLDBCommon
    Partial Public Class DeptQuery
        ''' <summary>Every template class, parents first.</summary>
        Public Shared Function GetESTmpClasss() As ESTmpClasss
            Dim r As New ESTmpClassRepo
            r.Connect(SessionContext.ConnState)
            Return r.GetAll()
        End Function

        ''' <summary>The data types that hold a date or a time.</summary>
        Public Shared Function GetTimeFormats() As ESDataDomains
            Dim res As New ESDataDomains
            For Each d As ESDataDomain In ESDataDomains.BuiltIn()
                If d.InnerType = "date" OrElse d.InnerType = "time" OrElse d.InnerType = "datetime" Then res.Add(d)
            Next
            Return res
        End Function
    End Class
End Namespace
