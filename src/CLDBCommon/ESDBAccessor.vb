Imports MySqlConnector

Namespace CLDBCommon
    ''' <summary>
    ''' IDBAccessor over MySqlConnector. Each call takes a pooled connection, except inside a
    ''' transaction, which keeps its connection until commit or rollback.
    ''' </summary>
    Friend Class ESDBAccessor
        Implements IDBAccessor
        Private ReadOnly mConnStr As String
        Private mTrans As MySqlTransaction
        Private mLastId As Long

        Friend Sub New(ByVal connStr As String)
            mConnStr = connStr
        End Sub

        Private Function Run(Of T)(ByVal sql As String, ByVal params As cESParams, ByVal work As Func(Of MySqlCommand, T)) As T
            Dim conn As MySqlConnection = If(mTrans IsNot Nothing, mTrans.Connection, New MySqlConnection(mConnStr))
            Try
                If conn.State <> ConnectionState.Open Then conn.Open()
                Using cmd As New MySqlCommand(sql, conn, mTrans)
                    If params IsNot Nothing Then
                        For Each p As cESParam In params
                            cmd.Parameters.Add(New MySqlParameter() With {.Value = DBHelper.DbValue(p)})
                        Next
                    End If
                    Dim res As T = work(cmd)
                    If cmd.LastInsertedId > 0 Then mLastId = cmd.LastInsertedId
                    Return res
                End Using
            Finally
                If mTrans Is Nothing Then conn.Dispose()
            End Try
        End Function

        Public Function ExecQuery(ByVal sql As String, ByVal params As cESParams, ParamArray opts() As Object) As IESRecordset Implements IDBAccessor.ExecQuery
            Return Run(sql, params, Function(cmd)
                                        Using r As MySqlDataReader = cmd.ExecuteReader()
                                            Return CType(ESRecordset.FromReader(r), IESRecordset)
                                        End Using
                                    End Function)
        End Function

        Public Function ExecNonQuery(ByVal sql As String, ByVal params As cESParams) As Integer Implements IDBAccessor.ExecNonQuery
            Return Run(sql, params, Function(cmd) cmd.ExecuteNonQuery())
        End Function

        Public Function ExecScalar(ByVal sql As String, ByVal params As cESParams) As Object Implements IDBAccessor.ExecScalar
            Return Run(sql, params, Function(cmd)
                                        Dim v As Object = cmd.ExecuteScalar()
                                        Return If(TypeOf v Is DBNull, Nothing, v)
                                    End Function)
        End Function

        Public Function SelectTable(ByVal table As String, ByVal cols As String, ByVal whereParams As cESParams, ParamArray opts() As Object) As IESRecordset Implements IDBAccessor.SelectTable
            Return ExecQuery("select " & If(String.IsNullOrEmpty(cols), "*", cols) & " from " & table & WhereOf(whereParams), whereParams)
        End Function

        Public Function InsertTable(ByVal table As String, ByVal params As cESParams, ParamArray opts() As Object) As Integer Implements IDBAccessor.InsertTable
            Dim names As New List(Of String)
            For Each p As cESParam In params
                names.Add("`" & p.Name & "`")
            Next
            Return ExecNonQuery("insert into " & table & " (" & String.Join(",", names) & ") values (" & String.Join(",", Enumerable.Repeat("?", names.Count)) & ")", params)
        End Function

        Public Function UpdateTable(ByVal table As String, ByVal setParams As cESParams, ByVal whereParams As cESParams, ParamArray opts() As Object) As Integer Implements IDBAccessor.UpdateTable
            Dim sets As New List(Of String), all As New cESParams
            For Each p As cESParam In setParams
                sets.Add("`" & p.Name & "` = ?")
                all.SetValue("s" & all.Count, p.Value, p.DataType)
            Next
            If whereParams IsNot Nothing Then
                For Each p As cESParam In whereParams
                    all.SetValue("w" & all.Count, p.Value, p.DataType)
                Next
            End If
            Return ExecNonQuery("update " & table & " set " & String.Join(",", sets) & WhereOf(whereParams), all)
        End Function

        Public Function DeleteTable(ByVal table As String, ByVal whereParams As cESParams) As Integer Implements IDBAccessor.DeleteTable
            Return ExecNonQuery("delete from " & table & WhereOf(whereParams), whereParams)
        End Function

        Private Shared Function WhereOf(ByVal whereParams As cESParams) As String
            If whereParams Is Nothing OrElse whereParams.Count = 0 Then Return ""
            Dim conds As New List(Of String)
            For Each p As cESParam In whereParams
                conds.Add("`" & p.Name & "` = ?")
            Next
            Return " where " & String.Join(" and ", conds)
        End Function

        Public ReadOnly Property LastInsertId As Long Implements IDBAccessor.LastInsertId
            Get
                Return mLastId
            End Get
        End Property

        Public Sub BeginTrans() Implements IDBAccessor.BeginTrans
            Dim conn As New MySqlConnection(mConnStr)
            conn.Open()
            mTrans = conn.BeginTransaction()
        End Sub

        Public Sub CommitTrans() Implements IDBAccessor.CommitTrans
            EndTrans(True)
        End Sub

        Public Sub RollbackTrans() Implements IDBAccessor.RollbackTrans
            EndTrans(False)
        End Sub

        Private Sub EndTrans(ByVal commit As Boolean)
            If mTrans Is Nothing Then Exit Sub
            Dim conn As MySqlConnection = mTrans.Connection
            Try
                If commit Then mTrans.Commit() Else mTrans.Rollback()
            Finally
                mTrans = Nothing
                conn.Dispose()
            End Try
        End Sub
    End Class
End Namespace
