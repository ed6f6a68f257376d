Namespace CLDBCommon
    ''' <summary>
    ''' Common part of the repositories: the connection to the session's database and the last
    ''' error. Each public call clears the error first and sets it on failure.
    ''' </summary>
    Public MustInherit Class ESRepoBase
        Public ErrNumber As Integer
        Public ErrDescription As String = ""
        Protected Dba As IDBAccessor

        ''' <summary>Connects to the database of conn; the host's two further arguments are not used.</summary>
        Public Sub Connect(ByVal conn As ESCore3.CESTypeConnState, Optional ByVal reserved1 As String = "", Optional ByVal reserved2 As String = "")
            Dba = DBHelper.CreateDba(conn)
        End Sub

        Protected Sub ClearErr()
            ErrNumber = 0 : ErrDescription = ""
            If Dba Is Nothing AndAlso SessionContext.ConnState IsNot Nothing Then Connect(SessionContext.ConnState)
        End Sub

        Protected Sub SetErr(ByVal ex As Exception)
            ErrNumber = -1 : ErrDescription = ex.Message
        End Sub

        ''' <summary>Runs sql with positional ? parameters bound to vals in order.</summary>
        Protected Function Exec(ByVal sql As String, ParamArray vals() As Object) As Integer
            Return Dba.ExecNonQuery(sql, Params(vals))
        End Function

        Protected Function Scalar(ByVal sql As String, ParamArray vals() As Object) As Object
            Return Dba.ExecScalar(sql, Params(vals))
        End Function

        Protected Function Query(ByVal sql As String, ParamArray vals() As Object) As IESRecordset
            Return Dba.ExecQuery(sql, Params(vals))
        End Function

        Protected Shared Overloads Function Params(ByVal vals() As Object) As cESParams
            Dim ps As New cESParams
            For i As Integer = 0 To vals.Length - 1
                DBHelper.SetCol(ps, "p" & i, vals(i))
            Next
            Return ps
        End Function
    End Class
End Namespace
