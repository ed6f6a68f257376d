Imports System.IO
Imports MySqlConnector

Namespace CLDBCommon
    ''' <summary>
    ''' Opens accessors to the system database and builds parameter lists.
    ''' </summary>
    Public Class DBHelper

        ''' <summary>
        ''' Accessor to database db on the session's server (or on server when given), with the
        ''' session's database account. Without a session the settings of this machine are used.
        ''' </summary>
        Public Shared Function CreateDba2Local(ByVal db As String, Optional ByVal server As String = "") As IDBAccessor
            Return CreateDba(SessionContext.ConnState, db, server)
        End Function

        ''' <summary>Accessor with the server and account of cs (db and server override when given; no cs: this machine's settings).</summary>
        Friend Shared Function CreateDba(ByVal cs As ESCore3.CESTypeConnState, Optional ByVal db As String = "", Optional ByVal server As String = "") As IDBAccessor
            If cs Is Nothing Then cs = ESCore3.ESLogin.DefaultConnState()
            Dim b As New MySqlConnectionStringBuilder With {
                .Server = If(String.IsNullOrEmpty(server), cs.server, server),
                .Database = If(String.IsNullOrEmpty(db), cs.db, db),
                .UserID = cs.dbUser, .Password = cs.dbPassword,
                .CharacterSet = "utf8mb4", .AllowUserVariables = True, .ConvertZeroDateTime = True}
            Return New ESDBAccessor(b.ConnectionString)
        End Function

        ''' <summary>
        ''' Sets the named value of params in place (or appends it), so a list can be refilled row
        ''' after row. ES_AUTO keeps the value's own type. The last four arguments of the host's
        ''' signature (key flag, format, null flag, size) are not used.
        ''' </summary>
        Public Shared Sub SetCol(ByVal params As cESParams, ByVal name As String, ByVal value As Object, Optional ByVal type As ESDataTypes = ESDataTypes.ES_AUTO,
                                 Optional ByVal isKey As Boolean = False, Optional ByVal format As Object = Nothing, Optional ByVal allowNull As Boolean = False, Optional ByVal size As Integer = -1)
            params.SetValue(name, value, type)
        End Sub

        ''' <summary>The client's local work folder (loginInfo.workDir, else a temp folder), made if missing.</summary>
        Public Shared Function GetKKWkDir(ByVal conn As ESCore3.CESTypeConnState, Optional ByVal subDir As String = "") As String
            Dim dir As String = If(conn IsNot Nothing AndAlso Not String.IsNullOrEmpty(conn.loginInfo.workDir), conn.loginInfo.workDir, Path.Combine(Path.GetTempPath(), "ObtaTor"))
            If Not String.IsNullOrEmpty(subDir) Then dir = Path.Combine(dir, subDir)
            Directory.CreateDirectory(dir)
            Return dir
        End Function

        ''' <summary>The value bound for p: converted to its type, Nothing as NULL.</summary>
        Friend Shared Function DbValue(ByVal p As cESParam) As Object
            If p.Value Is Nothing OrElse TypeOf p.Value Is DBNull Then Return DBNull.Value
            Select Case p.DataType
                Case ESDataTypes.ES_STRING : Return CStr(p.Value)
                Case ESDataTypes.ES_INT : Return CLng(p.Value)
                Case ESDataTypes.xlNumber : Return CDbl(p.Value)
                Case ESDataTypes.ES_DATE : Return CDate(p.Value)
                Case Else : Return p.Value
            End Select
        End Function

        Friend Shared Function TypeOf_(ByVal t As Type) As ESDataTypes
            Select Case Type.GetTypeCode(t)
                Case TypeCode.String, TypeCode.Char : Return ESDataTypes.ES_STRING
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64, TypeCode.Boolean : Return ESDataTypes.ES_INT
                Case TypeCode.Single, TypeCode.Double, TypeCode.Decimal : Return ESDataTypes.xlNumber
                Case TypeCode.DateTime : Return ESDataTypes.ES_DATE
                Case Else : Return ESDataTypes.ES_BINARY
            End Select
        End Function
    End Class
End Namespace
