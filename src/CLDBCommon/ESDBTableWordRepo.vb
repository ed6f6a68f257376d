Namespace CLDBCommon
    ''' <summary>The database tables behind a Word template, with the standards of their fields.</summary>
    Public Class ESDBTableWordRepo
        Inherits ESStdRepoBase

        ''' <summary>The tables of filter.rtId with their fields; the flags of the host's call are not used.</summary>
        Public Function GetAll(ByVal filter As CESType_FilterTable, Optional ByVal withFlds As Boolean = True, Optional ByVal b As Boolean = False, Optional ByVal c As Boolean = False) As ESDBTablesWord
            ClearErr()
            Dim r As New ESRtTableRepo
            r.Connect(SessionContext.ConnState)
            Dim tabs As ESRtTables = r.GetAll(New CESType_FilterRtTable With {.RtId = filter.rtId})
            If tabs Is Nothing Then ErrNumber = r.ErrNumber : ErrDescription = r.ErrDescription : Return Nothing
            Dim res As New ESDBTablesWord
            For Each t As ESRtTable In tabs
                Dim w As New ESDBTableWord With {.Name = t.Name}
                For Each f As ESRtField In t.Fields
                    w.Fields.Add(New ESDBFieldWord With {.Id = f.Id, .Name = f.Name, .BaseType = f.BaseType, .DataType = f.DataType, .StdId = f.StdId, .StdType = f.StdType, .StdName = f.StdName, .ListFill = f.ListFill})
                Next
                res.Add(w)
            Next
            Return res
        End Function

        ''' <summary>Gives the fields of tables the standards listed in the &lt;Stds&gt; child of node (see ESDBTablesWord.ToXml_Std) and saves them.</summary>
        Public Function FromXml_Std(ByVal node As XmlElement, ByVal tables As ESDBTablesWord) As Boolean
            ClearErr()
            Try
                Dim fr As New ESRtFieldRepo
                fr.Connect(SessionContext.ConnState)
                For Each el As XmlElement In node.SelectNodes("Stds/Std")
                    Dim t As ESDBTableWord = tables.Find(Function(x) String.Equals(x.Name, el.GetAttribute("TableName"), StringComparison.OrdinalIgnoreCase))
                    If t Is Nothing Then Continue For
                    Dim w As ESDBFieldWord = t.Fields.Find(Function(x) String.Equals(x.Name, el.GetAttribute("FldName"), StringComparison.OrdinalIgnoreCase))
                    If w Is Nothing Then Continue For
                    Dim f As ESRtField = fr.GetOne(w.Id)
                    If f Is Nothing Then Continue For
                    f.StdId = Val(el.GetAttribute("StdId")) : f.StdType = CInt(Val(el.GetAttribute("StdType")))
                    f.StdName = el.GetAttribute("StdName") : f.ListFill = el.GetAttribute("ListFill")
                    If Not fr.SaveStds(f) Then ErrNumber = fr.ErrNumber : ErrDescription = fr.ErrDescription : Return False
                    w.StdId = f.StdId : w.StdType = f.StdType : w.StdName = f.StdName : w.ListFill = f.ListFill
                Next
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function
    End Class
End Namespace
