Namespace CLDBCommon
    ''' <summary>Reads and stores the view classes (es_view_class).</summary>
    Public Class ESViewClassRepo
        Inherits ESStdRepoBase

        Private Shared Function ItemOf(ByVal rs As IESRecordset) As ESViewClassItem
            Dim full As String = CStr(rs.fields("FullName", ""))
            Dim k As Integer = full.LastIndexOf(","c)
            Return New ESViewClassItem With {.Id = CInt(rs.fields("ClassId")), .Name = CStr(rs.fields("ClassName", "")), .SuperId = CInt(rs.fields("SuperId", 0)),
                                             .FullName = full, .SuperFullName = If(k < 0, "", full.Substring(0, k))}
        End Function

        ''' <summary>Every class, in the order of their full names (so parents come first); Nothing on error.</summary>
        Public Function GetAll() As ESViewClass
            ClearErr()
            Try
                Dim r As New ESViewClass
                Using rs As IESRecordset = Query("select * from es_view_class order by FullName")
                    Do While Not rs.eof
                        r.Add(ItemOf(rs))
                        rs.MoveNext()
                    Loop
                End Using
                Return r
            Catch ex As Exception
                SetErr(ex)
                Return Nothing
            End Try
        End Function

        ''' <summary>The class classId; Nothing when there is none.</summary>
        Public Function GetOne(ByVal classId As Integer) As ESViewClassItem
            ClearErr()
            Try
                Using rs As IESRecordset = Query("select * from es_view_class where ClassId = ?", classId)
                    Return If(rs.eof, Nothing, ItemOf(rs))
                End Using
            Catch ex As Exception
                SetErr(ex)
                Return Nothing
            End Try
        End Function

        ''' <summary>False, with the message in ErrDescription, when the parent already has a class of this name.</summary>
        Public Function CheckUnique(ByVal superId As Integer, ByVal name As String) As Boolean
            ClearErr()
            Try
                If CLng(Scalar("select count(*) from es_view_class where SuperId = ? and ClassName = ?", superId, name)) = 0 Then Return True
                ErrNumber = -1 : ErrDescription = "分类 " & name & " 已经存在。"
            Catch ex As Exception
                SetErr(ex)
            End Try
            Return False
        End Function

        Public Function AddItem(ByVal item As ESViewClassItem) As Boolean
            ClearErr()
            Try
                Exec("insert into es_view_class (ClassName, SuperId, FullName) values (?, ?, ?)", item.Name, item.SuperId, item.FullName)
                item.Id = CInt(Dba.LastInsertId)
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        ''' <summary>Stores the class; the full names of its subclasses follow a new name or parent.</summary>
        Public Function Update(ByVal item As ESViewClassItem) As Boolean
            ClearErr()
            Try
                Dim old As ESViewClassItem = GetOne(item.Id)
                Exec("update es_view_class set ClassName = ?, SuperId = ?, FullName = ? where ClassId = ?", item.Name, item.SuperId, item.FullName, item.Id)
                If old IsNot Nothing AndAlso old.FullName <> item.FullName Then
                    Exec("update es_view_class set FullName = concat(?, substring(FullName, ?)) where FullName like ?", item.FullName & ",", old.FullName.Length + 2, old.FullName & ",%")
                End If
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function
    End Class
End Namespace
