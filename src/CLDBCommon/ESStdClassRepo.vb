Namespace CLDBCommon
    ''' <summary>Reads and saves the classes of standard definitions (es_std_class).</summary>
    Public Class ESStdClassRepo
        Inherits ESStdRepoBase

        Public Function GetOne(ByVal id As Integer) As ESStdClassItem
            ClearErr()
            Try
                Dim all As ESStdClass = GetAll(-1, "id = ?", id)
                If all.Count = 0 Then ErrNumber = 51912 : ErrDescription = "class " & id & " not found" : Return Nothing
                Return all(0)
            Catch ex As Exception
                SetErr(ex) : Return Nothing
            End Try
        End Function

        ''' <summary>The classes of stdType (all types when below 0), parents first; cond filters more.</summary>
        Public Function GetAll(ByVal stdType As Integer, Optional ByVal cond As String = "", Optional ByVal condVal As Object = Nothing) As ESStdClass
            Dim lst As New ESStdClass
            Dim sql As String = "select c.id, c.name, c.super_id, c.std_type, c.full_name, c.path, ifnull(s.full_name, '') as super_full_name from es_std_class c left join es_std_class s on s.id = c.super_id where 1 = 1"
            Dim vals As New List(Of Object)
            If stdType >= 0 Then sql &= " and c.std_type = ?" : vals.Add(stdType)
            If cond <> "" Then sql &= " and c." & cond : vals.Add(condVal)
            Using rs As IESRecordset = Query(sql & " order by c.path, c.name", vals.ToArray)
                Do Until rs.eof
                    lst.Add(New ESStdClassItem With {.Id = CInt(rs.fields("id")), .Name = CStr(rs.fields("name")), .SuperId = CInt(rs.fields("super_id")),
                        .StdType = CInt(rs.fields("std_type")), .FullName = CStr(rs.fields("full_name")), .Path = CStr(rs.fields("path")), .SuperFullName = CStr(rs.fields("super_full_name"))})
                    rs.MoveNext()
                Loop
            End Using
            Return lst
        End Function

        ''' <summary>Adds the class (Id 0) or updates it, and keeps its id path.</summary>
        Public Function Save(ByVal item As ESStdClassItem) As Boolean
            ClearErr()
            Try
                If item.Id = 0 Then
                    Exec("insert into es_std_class (name, super_id, std_type, full_name, path) values (?, ?, ?, ?, '')", item.Name, item.SuperId, CInt(item.StdType), item.FullName)
                    item.Id = CInt(Dba.LastInsertId)
                Else
                    Exec("update es_std_class set name = ?, super_id = ?, std_type = ?, full_name = ? where id = ?", item.Name, item.SuperId, CInt(item.StdType), item.FullName, item.Id)
                End If
                Dim superPath As String = If(item.SuperId = 0, ".", CStr(Scalar("select path from es_std_class where id = ?", item.SuperId)))
                item.Path = superPath & item.Id & "."
                Exec("update es_std_class set path = ? where id = ?", item.Path, item.Id)
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>False, with the message in ErrDescription, when the parent already has a class of that name.</summary>
        Public Function CheckUnique(ByVal superId As Integer, ByVal stdType As Integer, ByVal name As String) As Boolean
            ClearErr()
            Try
                If CInt(Scalar("select count(*) from es_std_class where super_id = ? and std_type = ? and name = ?", superId, stdType, name)) > 0 Then
                    ErrDescription = "'" & name & "' already exists" : Return False
                End If
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function
    End Class
End Namespace
