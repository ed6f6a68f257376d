Namespace CLDBCommon
    Partial Public Class TemplateService
        ''' <summary>SQL words a table or field may not be called.</summary>
        Private Shared ReadOnly ReservedWords As String() = {"select", "insert", "update", "delete", "from", "where", "table", "create", "drop", "alter", "index", "order", "group", "by", "and", "or", "not", "null", "key", "primary", "join", "union", "values", "into", "as", "on", "in", "is", "like", "between", "case", "when", "then", "else", "end", "exists", "distinct", "having", "limit", "database", "column", "view", "user", "default", "check", "references", "foreign", "desc", "asc", "all", "set"}

        ''' <summary>The data types a field can take.</summary>
        Public Shared Function GetDataDomains() As ESDataDomains
            Return ESDataDomains.BuiltIn()
        End Function

        ''' <summary>The data types, identity types included.</summary>
        Public Shared Function GetAllDataDomains() As ESDataDomains
            Return ESDataDomains.BuiltIn()
        End Function

        ''' <summary>Whether the name is an SQL word, or starts as the system's own tables and columns do.</summary>
        Public Shared Function IsReservedWord(ByVal name As String) As Boolean
            Dim n As String = If(name, "").Trim().ToLowerInvariant()
            Return ReservedWords.Contains(n) OrElse n.StartsWith("es_") OrElse [Enum].GetValues(GetType(CESEnum_SysFld)).Cast(Of CESEnum_SysFld)().Any(Function(f) GetExcelServerFieldName(f).ToLowerInvariant() = n)
        End Function

        ''' <summary>Whether a data table of this name exists.</summary>
        Public Shared Function TableNameExists(ByVal name As String) As Boolean
            Dim dba As IDBAccessor = DBHelper.CreateDba2Local(SessionContext.ConnState.db)
            Dim ps As New cESParams
            DBHelper.SetCol(ps, "DtName", name)
            Return CInt(dba.ExecScalar("select count(*) from es_dt where DtName = ?", ps)) > 0
        End Function

        ''' <summary>
        ''' The data tables the user may use, with their columns when the first flag is set, and
        ''' after them the views (IsView): the table picker lists and hands back either by id.
        ''' </summary>
        Public Shared Function GetTable(ByVal userId As Integer, Optional ByVal withFlds As Boolean = True, Optional ByVal b As Boolean = False, Optional ByVal c As Boolean = False) As ESDBTables
            Dim r As New ESDBTableRepo
            r.Connect(SessionContext.ConnState)
            GetTable = r.GetAll(Nothing, withFlds)
            If GetTable Is Nothing Then Err.Raise(r.ErrNumber, , r.ErrDescription)
            Dim views As New ESDBViewRepo
            views.Connect(SessionContext.ConnState)
            views.AppendTo(GetTable)
        End Function

        ''' <summary>The data tables and, after them, the views (IsView).</summary>
        Public Shared Function AllDataTables(ByVal userId As Integer, Optional ByVal withFlds As Boolean = True, Optional ByVal b As Boolean = False, Optional ByVal c As Boolean = False) As ESDBTables
            AllDataTables = GetTable(userId, withFlds, b, c)
        End Function

        ''' <summary>The data tables the filter names.</summary>
        Public Shared Function GetTables(ByVal flt As CESType_FilterTable, Optional ByVal withFlds As Boolean = True, Optional ByVal b As Boolean = False) As ESDBTables
            Dim r As New ESDBTableRepo
            r.Connect(SessionContext.ConnState)
            GetTables = r.GetAll(flt, withFlds)
            If GetTables Is Nothing Then Err.Raise(r.ErrNumber, , r.ErrDescription)
        End Function

        ''' <summary>The columns of a data table.</summary>
        Public Shared Function GetFlds(ByVal dtId As Integer) As ESDBFields
            Dim r As New ESDBFieldRepo
            r.Connect(SessionContext.ConnState)
            GetFlds = r.GetAllSimple(dtId)
            If GetFlds Is Nothing Then Err.Raise(r.ErrNumber, , r.ErrDescription)
        End Function

        Public Shared Function ESFields(ByVal dtId As Integer) As ESDBFields
            Return GetFlds(dtId)
        End Function

        ''' <summary>The columns of a table that holds fingerprint templates.</summary>
        Public Shared Function GetShouldFields(ByVal dtId As Integer) As ESDBFields
            Return GetFlds(dtId)
        End Function
    End Class
End Namespace
