Namespace ESCore3
    ''' <summary>
    ''' Sign-in stand-in for the host: finds the user by name in the system database and fills
    ''' the session types that the host hands to CMControl.Connect. The licence comes from the
    ''' licence server (a stand-in that always refuses), so the session is unlicensed.
    ''' Connection settings point at this machine unless OBTATOR_DB_HOST, OBTATOR_DB,
    ''' OBTATOR_DB_USER, OBTATOR_DB_PASSWORD say otherwise.
    ''' </summary>
    Public Class ESLogin
        Public ConnState As CESTypeConnState
        Public User As ESUser
        Public Home As ESHome
        Public Esm As FieldStore
        Public UserOption As CESType_UserOption
        Public AclRule As CESType_AclRule
        Public ErrNumber As Integer
        Public ErrDescription As String = ""

        ''' <summary>Server, database and account from the environment, defaulting to this machine.</summary>
        Public Shared Function DefaultConnState() As CESTypeConnState
            Return New CESTypeConnState With {
                .server = Setting("OBTATOR_DB_HOST", "localhost"), .db = Setting("OBTATOR_DB", "obtator"),
                .dbUser = Setting("OBTATOR_DB_USER", "obtator"), .dbPassword = Setting("OBTATOR_DB_PASSWORD", "obtator")}
        End Function

        Private Shared Function Setting(ByVal name As String, ByVal dflt As String) As String
            Dim v As String = Environment.GetEnvironmentVariable(name)
            Return If(String.IsNullOrEmpty(v), dflt, v)
        End Function

        ''' <summary>
        ''' Signs userName (login or user name) in on conn (default: DefaultConnState) and records
        ''' the session. False with ErrNumber/ErrDescription when the user is unknown or the
        ''' database fails.
        ''' </summary>
        Public Function Login(ByVal userName As String, Optional ByVal conn As CESTypeConnState = Nothing) As Boolean
            ErrNumber = 0 : ErrDescription = ""
            Try
                ConnState = If(conn, DefaultConnState())
                Dim dba As IDBAccessor = DBHelper.CreateDba(ConnState)
                User = ESUserRepo.FindByName(dba, userName)
                If User Is Nothing Then
                    ErrNumber = -1 : ErrDescription = "Unknown user: " & userName
                    Return False
                End If
                Dim ps As New cESParams
                DBHelper.SetCol(ps, "UserId", User.Id)
                Using rs As IESRecordset = dba.SelectTable("es_user", "ChargeDeptIds, ShowField, PageSize, MultiPage", ps)
                    UserOption = New CESType_UserOption With {.ShowField = rs.fields("ShowField", ""), .PageSize = CInt(rs.fields("PageSize", 0)), .MultiPage = CInt(rs.fields("MultiPage", 0)) <> 0}
                    ConnState.loginInfo.chargeDeptId = rs.fields("ChargeDeptIds", "")
                End Using
                Home = ESHomeRepo.Read(dba)
                AclRule = New CESType_AclRule With {.DesignAllUserIds = Home.DesignAllUserIds}
                With ConnState.loginInfo
                    .userId = User.Id
                    .userName = User.Name
                    .feature = Licence.LicenceServer.RequestFeature(ConnState.server, ConnState.db, User.LoginName, .featureName)
                    .sesId = Guid.NewGuid().ToString("N")
                    .workDir = IO.Path.Combine(IO.Path.GetTempPath(), "ObtaTor", "Temp")
                    IO.Directory.CreateDirectory(IO.Path.Combine(.workDir, .sesId))
                    ConnState.clientInfo.ip = Net.Dns.GetHostName()
                    ps = New cESParams
                    DBHelper.SetCol(ps, "SesId", .sesId) : DBHelper.SetCol(ps, "UserId", .userId)
                    DBHelper.SetCol(ps, "ClientIp", ConnState.clientInfo.ip) : DBHelper.SetCol(ps, "LoginTime", Now, ESDataTypes.ES_DATE)
                    dba.InsertTable("es_session", ps)
                    .loginOk = True
                End With
                Esm = New FieldStore
                Return True
            Catch ex As Exception
                ErrNumber = -1 : ErrDescription = ex.Message
                Return False
            End Try
        End Function
    End Class
End Namespace
