Namespace CLDBCommon
    ''' <summary>Reads and saves standard trees, and builds the node table Tree_&lt;id&gt; the tree picker reads.</summary>
    Public Class ESStdTreeRepo
        Inherits ESStdRepoBase

        Public Function GetOne(ByVal name As String) As ESStdTree
            Return LoadDef(Of ESStdTree)(CESEnum_StdType.StdTree, name)
        End Function

        Public Function GetOne(ByVal id As Integer) As ESStdTree
            Return LoadDef(Of ESStdTree)(CESEnum_StdType.StdTree, "", id)
        End Function

        Public Function Add(ByVal obj As ESStdTree) As Boolean
            Return SaveDef(obj, CESEnum_StdType.StdTree, True, obj.Ds.DtName)
        End Function

        Public Function Update(ByVal obj As ESStdTree) As Boolean
            Return SaveDef(obj, CESEnum_StdType.StdTree, False, obj.Ds.DtName)
        End Function

        Public Function CheckUnique(ByVal obj As ESStdTree, ByRef info As String) As Boolean
            Return IsUnique(obj, CESEnum_StdType.StdTree, info)
        End Function

        ''' <summary>
        ''' (Re)makes table Tree_&lt;id&gt; (id, k, v, fk, flag) in database db from the tree's
        ''' definition: one row a node with its key, text and parent key; flag is 1 on a node that
        ''' has children. count gets the number of nodes.
        ''' </summary>
        Public Function CreateLocalData(ByVal db As String, ByVal tree As ESStdTree, ByRef count As Integer, ByVal settingId As String,
                                        ByVal ctrlShiftRange As String, ByVal opts As Object) As Boolean
            ClearErr()
            Try
                Dim rows As List(Of String()) = BuildNodes(tree)
                Dim dst As IDBAccessor = If(String.IsNullOrEmpty(db), Dba, DBHelper.CreateDba2Local(db, ""))
                Dim tb As String = Q("Tree_" & tree.Id)
                dst.ExecNonQuery("drop table if exists " & tb, New cESParams)
                dst.ExecNonQuery("create table " & tb & " (id int auto_increment primary key, k varchar(255) not null default '', v varchar(255) not null default '', fk varchar(255) not null default '', flag int not null default 0, key (k), key (fk))", New cESParams)
                For i As Integer = 0 To rows.Count - 1 Step 200
                    Dim vals As New List(Of Object), parts As New List(Of String)
                    For j As Integer = i To Math.Min(i + 199, rows.Count - 1)
                        parts.Add("(?, ?, ?)") : vals.AddRange(rows(j))
                    Next
                    dst.ExecNonQuery("insert into " & tb & " (k, v, fk) values " & String.Join(", ", parts), Params(vals))
                Next
                dst.ExecNonQuery("update " & tb & " t join (select distinct fk from " & tb & " where fk <> '') c on c.fk = t.k set t.flag = 1", New cESParams)
                count = rows.Count
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>The nodes (key, text, parent key) of the tree, parents before children where the source allows.</summary>
        Friend Function BuildNodes(ByVal tree As ESStdTree) As List(Of String())
            Dim rows As New List(Of String())
            If tree.Ds.DsType = 0 Then
                For Each v As ESStdValItem In tree.ValSet
                    rows.Add({v.Key, v.Val, v.Fkey})
                Next
                Return rows
            End If
            Dim tb As String = Q(RealTable(tree.Ds.DtId, tree.Ds.DtName))
            Dim where As String = If(String.IsNullOrEmpty(tree.Ds.DtFilter), "", " where (" & tree.Ds.DtFilter & ")")
            Dim desc As String = If(tree.OrdType = CESEnum_OrdType.Desc, " desc", "")
            Select Case tree.Style
                Case CESEnum_TreeStyle.esGrade
                    Dim cols As New List(Of String), ords As New List(Of String)
                    For Each g As ESStdTreeGradeFld In tree.GradeFlds
                        Dim c As String = "ifnull(" & Q(RealField(g.FldId, g.FldName)) & ", '')"
                        cols.Add(c) : ords.Add(c & If(g.OrdType = CESEnum_OrdType.Desc, " desc", ""))
                    Next
                    Dim seen As New HashSet(Of String)
                    Using rs As IESRecordset = Dba.ExecQuery("select distinct " & String.Join(", ", cols) & " from " & tb & where & " order by " & String.Join(", ", ords), New cESParams)
                        Do Until rs.eof
                            Dim parent As String = ""
                            For i As Integer = 0 To cols.Count - 1
                                Dim v As String = CStr(rs.fields(i, ""))
                                If v = "" Then Exit For
                                Dim key As String = If(i = 0, v, parent & "|" & v)
                                If seen.Add(key) Then rows.Add({key, v, parent})
                                parent = key
                            Next
                            rs.MoveNext()
                        Loop
                    End Using
                Case CESEnum_TreeStyle.esRecursive
                    Dim ord As String = If(tree.OrdBy = CESEnum_TreeOrderBy.esDisp, "2", "1") & desc
                    Using rs As IESRecordset = Dba.ExecQuery("select " & Q(RealField(tree.CodeFldId, tree.CodeFldName)) & ", " & Q(RealField(tree.DispFldId, tree.DispFldName)) & " from " & tb & where & " order by " & ord, New cESParams)
                        Do Until rs.eof
                            Dim code As String = CStr(rs.fields(0, ""))
                            If code <> "" Then rows.Add({code, CStr(rs.fields(1, "")), ParentCode(code, tree.CodeLen)})
                            rs.MoveNext()
                        Loop
                    End Using
                Case Else
                    Dim ord As String = If(tree.OrdBy = CESEnum_TreeOrderBy.esDisp, "2", "1") & desc
                    Using rs As IESRecordset = Dba.ExecQuery("select " & Q(RealField(tree.KeyFldId, tree.KeyFldName)) & ", " & Q(RealField(tree.DispFldId, tree.DispFldName)) & ", " & Q(RealField(tree.FKeyFldId, tree.FKeyFldName)) & " from " & tb & where & " order by " & ord, New cESParams)
                        Do Until rs.eof
                            rows.Add({CStr(rs.fields(0, "")), CStr(rs.fields(1, "")), CStr(rs.fields(2, ""))})
                            rs.MoveNext()
                        Loop
                    End Using
            End Select
            Return rows
        End Function

        ''' <summary>
        ''' The parent code of code under level widths codeLen: "2,2,3" gives levels of 2, 4 and 7
        ''' characters, a single "2" gives 2, 4, 6, ...; "0102" has parent "01", "01" has none.
        ''' </summary>
        Friend Shared Function ParentCode(ByVal code As String, ByVal codeLen As String) As String
            Dim widths As New List(Of Integer)
            For Each s As String In Split(codeLen, ",")
                If IsNumeric(s) AndAlso CInt(s) > 0 Then widths.Add(CInt(s))
            Next
            If widths.Count = 0 Then Return ""
            Dim ends As New List(Of Integer), total As Integer = 0, i As Integer = 0
            Do While total < code.Length
                total += widths(Math.Min(i, widths.Count - 1)) : i += 1
                If total < code.Length Then ends.Add(total)
            Loop
            Return If(ends.Count = 0, "", code.Substring(0, ends(ends.Count - 1)))
        End Function
    End Class
End Namespace
