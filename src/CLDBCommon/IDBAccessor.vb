Namespace CLDBCommon
    ''' <summary>
    ''' Access to one database. SQL takes positional ? parameters, bound in the order of the
    ''' cESParams. Table calls use the parameter names as column names (where: col = ? and ...).
    ''' The trailing options of the host's calls (passed as Nothing) are accepted and not used.
    ''' </summary>
    Public Interface IDBAccessor
        Function ExecQuery(ByVal sql As String, ByVal params As cESParams, ParamArray opts() As Object) As IESRecordset
        Function ExecNonQuery(ByVal sql As String, ByVal params As cESParams) As Integer
        Function ExecScalar(ByVal sql As String, ByVal params As cESParams) As Object
        Function SelectTable(ByVal table As String, ByVal cols As String, ByVal whereParams As cESParams, ParamArray opts() As Object) As IESRecordset
        Function InsertTable(ByVal table As String, ByVal params As cESParams, ParamArray opts() As Object) As Integer
        Function UpdateTable(ByVal table As String, ByVal setParams As cESParams, ByVal whereParams As cESParams, ParamArray opts() As Object) As Integer
        Function DeleteTable(ByVal table As String, ByVal whereParams As cESParams) As Integer
        ''' <summary>The auto-increment id made by the last insert of this accessor.</summary>
        ReadOnly Property LastInsertId As Long
        Sub BeginTrans()
        Sub CommitTrans()
        Sub RollbackTrans()
    End Interface
End Namespace
