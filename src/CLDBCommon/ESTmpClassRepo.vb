Namespace CLDBCommon
    ''' <summary>Template classes (table es_tmp_class).</summary>
    Public Class ESTmpClassRepo
        Inherits ESStdRepoBase

        ''' <summary>Every class, parents first, with FullName and Path worked out.</summary>
        Public Function GetAll() As ESTmpClasss
            ClearErr()
            Try
                Dim rows As New List(Of ESTmpClass)
                Using rs As IESRecordset = Query("SELECT ClassId, ClassName, SuperId FROM es_tmp_class ORDER BY ClassName")
                    Do Until rs.eof
                        rows.Add(New ESTmpClass With {.ClassId = rs.fields("ClassId"), .ClassName = rs.fields("ClassName", ""), .SuperId = rs.fields("SuperId", 0)})
                        rs.MoveNext()
                    Loop
                End Using
                Dim res As New ESTmpClasss
                AddChildren(rows, 0, "", ".", res)
                Return res
            Catch ex As Exception
                SetErr(ex) : Return Nothing
            End Try
        End Function

        Private Sub AddChildren(ByVal rows As List(Of ESTmpClass), ByVal superId As Integer, ByVal superFull As String, ByVal superPath As String, ByVal res As ESTmpClasss)
            For Each c As ESTmpClass In rows.FindAll(Function(r) r.SuperId = superId)
                c.SuperFullName = superFull
                c.FullName = If(superFull = "", c.ClassName, superFull & "," & c.ClassName)
                c.Path = superPath & c.ClassId & "."
                res.Add(c)
                If c.ClassId <> superId Then AddChildren(rows, c.ClassId, c.FullName, c.Path, res)
            Next
        End Sub

        ''' <summary>The classes as a tree for a user (every class is visible to every user).</summary>
        Public Function GetTree(ByVal userId As Integer, Optional ByVal withAll As Boolean = True) As ESTmpClasss
            Return GetAll()
        End Function

        Public Function GetOne(ByVal classId As Integer) As ESTmpClass
            Dim all As ESTmpClasss = GetAll()
            If all Is Nothing Then Return Nothing
            Dim c As ESTmpClass = all.Find(Function(x) x.ClassId = classId)
            If c Is Nothing Then ErrNumber = -1 : ErrDescription = "Template class " & classId & " not found."
            Return c
        End Function

        ''' <summary>False (with ErrDescription) when a sibling of the same parent has the name.</summary>
        Public Function CheckUnique(ByVal c As ESTmpClass) As Boolean
            ClearErr()
            Try
                If CInt(Scalar("SELECT COUNT(*) FROM es_tmp_class WHERE ClassName = ? AND SuperId = ? AND ClassId <> ?", c.ClassName.Trim, c.SuperId, c.ClassId)) = 0 Then Return True
                ErrNumber = -1 : ErrDescription = "分类名称 " & c.ClassName & " 已存在"
            Catch ex As Exception
                SetErr(ex)
            End Try
            Return False
        End Function

        Public Function AddItem(ByVal c As ESTmpClass) As Boolean
            ClearErr()
            Try
                Exec("INSERT INTO es_tmp_class (ClassName, SuperId) VALUES (?, ?)", c.ClassName.Trim, c.SuperId)
                c.ClassId = CInt(Dba.LastInsertId)
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        Public Function UpdateItem(ByVal c As ESTmpClass) As Boolean
            ClearErr()
            Try
                Exec("UPDATE es_tmp_class SET ClassName = ?, SuperId = ? WHERE ClassId = ?", c.ClassName.Trim, c.SuperId, c.ClassId)
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function
    End Class
End Namespace
