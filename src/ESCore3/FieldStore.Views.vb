Namespace ESCore3
    Partial Public Class FieldStore
        ''' <summary>Creates the view in the database and stores its definition; view.Id then holds its id.</summary>
        Public Function SaveView(ByVal view As CLDBCommon.ESDBView) As Boolean
            Dim repo As New CLDBCommon.ESDBViewRepo
            repo.Connect(SessionContext.ConnState)
            If repo.Save(view) Then Return True
            ErrNumber = repo.ErrNumber : ErrDescription = repo.ErrDescription
            Return False
        End Function
    End Class
End Namespace
