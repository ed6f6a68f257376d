Namespace CLDBCommon
    ''' <summary>The data tables of a Word template (the template tables of the fields area, seen by name).</summary>
    Public Class ESRtTableWordRepo
        Inherits ESStdRepoBase

        Public Function GetRtTablesOnRt(ByVal rtId As String) As ESRtTablesWord
            ClearErr()
            Dim r As New ESRtTableRepo
            r.Connect(SessionContext.ConnState)
            Dim tabs As ESRtTables = r.GetAll(New CESType_FilterRtTable With {.RtId = rtId})
            If tabs Is Nothing Then ErrNumber = r.ErrNumber : ErrDescription = r.ErrDescription : Throw New InvalidOperationException(ErrDescription)
            Dim res As New ESRtTablesWord
            For Each t As ESRtTable In tabs
                Dim w As New ESRtTableWord With {.Id = t.Id, .Name = t.Name, .Style = t.Style}
                For Each f As ESRtField In t.Fields
                    w.Fields(f.Name) = New ESRtFieldWord With {.Id = f.Id, .Name = f.Name, .BaseType = f.BaseType, .DataType = f.DataType, .DataFormat = f.DataFormat}
                Next
                res.Add(w)
            Next
            Return res
        End Function
    End Class
End Namespace
