Namespace CLDBCommon
    ''' <summary>
    ''' Common part of the standard-data repositories: the connection to the session's database and
    ''' the last error. Every public call clears the error first and sets it on failure.
    ''' </summary>
    Public MustInherit Class ESStdRepoBase
        Inherits ESRepoBase

        ''' <summary>A parameter list of name/value pairs.</summary>
        Protected Shared Function P(ParamArray nv() As Object) As cESParams
            Dim ps As New cESParams
            For i As Integer = 0 To nv.Length - 2 Step 2
                DBHelper.SetCol(ps, CStr(nv(i)), nv(i + 1))
            Next
            Return ps
        End Function

        Protected Shared Overloads Function Params(ByVal vals As IList(Of Object)) As cESParams
            Return Params(vals.ToArray)
        End Function

        ''' <summary>Reads the definition of type stdType by name (or by id when id is above 0); Nothing and the error set when there is none.</summary>
        Protected Function LoadDef(Of T As {ESStdDef, New})(ByVal stdType As Integer, ByVal name As String, Optional ByVal id As Integer = 0) As T
            ClearErr()
            Try
                Using rs As IESRecordset = If(id > 0, Query("select id, name, spec from es_std where std_type = ? and id = ?", stdType, id),
                                              Query("select id, name, spec from es_std where std_type = ? and name = ?", stdType, name))
                    If rs.eof Then
                        ErrNumber = 36100 : ErrDescription = "'" & If(id > 0, CStr(id), name) & "' not found"
                        Return Nothing
                    End If
                    Dim def As T = FromXml(Of T)(CStr(rs.fields("spec", "")))
                    def.Id = CInt(rs.fields("id")) : def.Name = CStr(rs.fields("name"))
                    Return def
                End Using
            Catch ex As Exception
                SetErr(ex) : Return Nothing
            End Try
        End Function

        ''' <summary>Inserts def as a new row (it gets a new id) or updates its row.</summary>
        Protected Function SaveDef(ByVal def As ESStdDef, ByVal stdType As Integer, ByVal isNew As Boolean, Optional ByVal dtName As String = "") As Boolean
            ClearErr()
            Try
                Dim uid As Integer = If(SessionContext.ConnState Is Nothing, 0, SessionContext.ConnState.loginInfo.userId)
                If isNew Then
                    def.CreUid = uid
                    Exec("insert into es_std (std_type, name, class_id, other_can_design, cre_uid, dt_name, spec) values (?, ?, ?, ?, ?, ?, '')",
                         stdType, def.Name, def.ClassId, If(def.OtherCanDesign, 1, 0), uid, dtName)
                    def.Id = CInt(Dba.LastInsertId)
                Else
                    Exec("update es_std set name = ?, class_id = ?, other_can_design = ?, dt_name = ? where id = ?",
                         def.Name, def.ClassId, If(def.OtherCanDesign, 1, 0), dtName, def.Id)
                End If
                Exec("update es_std set spec = ? where id = ?", ToXml(def), def.Id)
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>False, with the clashing name in info, when another definition of the type has the name.</summary>
        Protected Function IsUnique(ByVal def As ESStdDef, ByVal stdType As Integer, ByRef info As String) As Boolean
            ClearErr()
            Try
                If Scalar("select count(*) from es_std where std_type = ? and name = ? and id <> ?", stdType, def.Name, def.Id) > 0 Then
                    info = def.Name : Return False
                End If
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        Friend Shared Function ToXml(ByVal obj As Object) As String
            Dim sw As New IO.StringWriter
            Call New Xml.Serialization.XmlSerializer(obj.GetType).Serialize(sw, obj)
            Return sw.ToString
        End Function

        Friend Shared Function FromXml(Of T As New)(ByVal xml As String) As T
            If String.IsNullOrEmpty(xml) Then Return New T
            Return CType(New Xml.Serialization.XmlSerializer(GetType(T)).Deserialize(New IO.StringReader(xml)), T)
        End Function
        ''' <summary>The real name of a data table given by id (or, with id 0, by name); the name itself when the table is not described.</summary>
        Protected Function RealTable(ByVal dtId As Integer, ByVal dtName As String) As String
            Dim o As Object = If(dtId > 0, Scalar("select RealName from es_dt where DtId = ?", dtId), Scalar("select RealName from es_dt where DtName = ?", dtName))
            Return If(o Is Nothing OrElse IsDBNull(o), dtName, CStr(o))
        End Function

        ''' <summary>The real column name of a data-table field given by id; fldName when the field is not described.</summary>
        Protected Function RealField(ByVal fldId As Integer, ByVal fldName As String) As String
            Dim o As Object = If(fldId > 0, Scalar("select RealName from es_dtf where DtfId = ?", fldId), Nothing)
            Return If(o Is Nothing OrElse IsDBNull(o), fldName, CStr(o))
        End Function

        Protected Shared Function Q(ByVal ident As String) As String
            Return "`" & Replace(ident, "`", "``") & "`"
        End Function
    End Class
End Namespace
