Namespace CLDBCommon
    ''' <summary>
    ''' Reads and writes the data tables of templates (es_rtt, es_rtf) and the database tables
    ''' behind them (es_dt, es_dtf), and creates or drops the real tables that hold the data.
    ''' </summary>
    Public Class ESRtTableRepo
        Inherits ESStdRepoBase

        Private Const TableSql As String = "select t.RttId,t.RtId,t.DtId,d.DtName,d.RealName,d.Created,t.Alias,t.Style,t.OrdNo,t.SheetId,t.SheetName,t.ExtDownward,t.ExtRightward,t.Hidden,t.Required,t.NotSaveEmptyVal,t.ShowType,t.StatisticPos,t.StatisticType,t.SysFldOrd,t.LabelColor,t.InLinkServer from es_rtt t join es_dt d on d.DtId = t.DtId"
        Private Const FieldSql As String = "select f.RtfId,f.RttId,f.RtId,f.DtfId,f.DataRng,f.Rf,f.Cf,f.Rt,f.Ct,f.OrdNo,f.Props,f.Links,f.Stds,c.FldName,c.RealName,c.DataType,c.BaseType,c.InnerType,c.L,c.IsPk,c.IsIdentity,c.IsVirtual from es_rtf f join es_dtf c on c.DtfId = f.DtfId"
        ''' <summary>The system columns every data table has, before the template's fields.</summary>
        Friend Shared ReadOnly SysColumns As String = String.Format("`{0}` VARCHAR(50) NOT NULL, `{1}` INT NOT NULL DEFAULT 0, `{2}` INT NOT NULL DEFAULT 0, `{3}` VARCHAR(50) NULL, `{4}` VARCHAR(50) NULL, `{5}` TINYINT NULL DEFAULT 0",
            GetExcelServerFieldName(CESEnum_SysFld.SysRcId), GetExcelServerFieldName(CESEnum_SysFld.SysRn), GetExcelServerFieldName(CESEnum_SysFld.SysCn),
            GetExcelServerFieldName(CESEnum_SysFld.SysRc1), GetExcelServerFieldName(CESEnum_SysFld.SysWiId), GetExcelServerFieldName(CESEnum_SysFld.SysChanged))

        ''' <summary>
        ''' The tables of a template: key is its id (or name) or a CESType_FilterRtTable. The first
        ''' flag loads the fields; the other flags of the callers are not needed here.
        ''' </summary>
        Public Function GetAll(ByVal key As Object, Optional ByVal withFlds As Boolean = True, Optional ByVal b As Boolean = False, Optional ByVal c As Boolean = False, Optional ByVal d As Boolean = False) As ESRtTables
            ClearErr()
            Try
                Dim flt As CESType_FilterRtTable = TryCast(key, CESType_FilterRtTable)
                Dim rtId As String = ResolveRtId(If(flt Is Nothing, CStr(key), flt.RtId))
                Dim tabs As New ESRtTables With {.RtId = rtId}
                Using rs As IESRecordset = Query(TableSql & " where t.RtId = ? order by t.OrdNo, t.RttId", CInt(Val(rtId)))
                    Do While Not rs.eof
                        Dim t As ESRtTable = ReadTable(rs)
                        If flt Is Nothing OrElse ((flt.SheetId < 0 OrElse t.SheetId = flt.SheetId) AndAlso (flt.Style = CESEnum_TabStyle.Not_Na OrElse t.Style = flt.Style) AndAlso (Not flt.CreatedOnly OrElse t.Created)) Then tabs.Add(t)
                        rs.MoveNext()
                    Loop
                End Using
                If withFlds Then LoadFields(tabs, rtId)
                Call New ESAttchFieldRepo().LoadAll(tabs, rtId, Dba)
                Return tabs
            Catch ex As Exception
                SetErr(ex)
                Return Nothing
            End Try
        End Function

        Public Function GetRtTablesOnRt(ByVal rtId As String, Optional ByVal withFlds As Boolean = True) As ESRtTables
            Return GetAll(rtId, withFlds)
        End Function

        ''' <summary>A template's id from its id or its name.</summary>
        Private Function ResolveRtId(ByVal rt As String) As String
            If rt = "" OrElse IsNumeric(rt) Then Return rt
            Dim v As Object = Scalar("select RtId from es_tmp where RtName = ?", rt)
            Return If(v Is Nothing, "0", CStr(v))
        End Function

        Private Shared Function ReadTable(ByVal rs As IESRecordset) As ESRtTable
            Return New ESRtTable With {.Id = CInt(rs.fields("RttId")), .RtId = CStr(rs.fields("RtId")), .DtId = CInt(rs.fields("DtId")),
                .Name = CStr(rs.fields("DtName")), .RealName = CStr(rs.fields("RealName")), .Created = CBool(rs.fields("Created")),
                .Alias = CStr(rs.fields("Alias", "")), .Style = CType(CInt(rs.fields("Style")), CESEnum_TabStyle), .Num = CInt(rs.fields("OrdNo")),
                .SheetId = CInt(rs.fields("SheetId")), .SheetName = CStr(rs.fields("SheetName", "")), .ExtDownward = CBool(rs.fields("ExtDownward")),
                .ExtRightward = CBool(rs.fields("ExtRightward")), .Hidden = CBool(rs.fields("Hidden")), .Required = CBool(rs.fields("Required")),
                .NotSaveEmptyVal = CBool(rs.fields("NotSaveEmptyVal")), .ShowType = CType(CInt(rs.fields("ShowType")), CESEnum_CrossTabShowType),
                .StatisticPos = CType(CInt(rs.fields("StatisticPos")), CESEnum_StatisticPos), .StatisticType = CType(CInt(rs.fields("StatisticType")), CESEnum_StatisticType),
                .SysFldOrd = CStr(rs.fields("SysFldOrd", "")), .LabelColor = CInt(rs.fields("LabelColor")), .InLinkServer = CBool(rs.fields("InLinkServer"))}
        End Function

        Private Sub LoadFields(ByVal tabs As ESRtTables, ByVal rtId As String)
            Using rs As IESRecordset = Query(FieldSql & " where f.RtId = ? order by f.OrdNo, f.RtfId", CInt(Val(rtId)))
                Do While Not rs.eof
                    Dim t As ESRtTable = tabs.ItemById(CInt(rs.fields("RttId")))
                    If t IsNot Nothing Then t.Fields.Add(ReadField(rs, t))
                    rs.MoveNext()
                Loop
            End Using
        End Sub

        Friend Shared Function ReadField(ByVal rs As IESRecordset, ByVal t As ESRtTable) As ESRtField
            Dim f As New ESRtField
            f.LoadProps(CStr(rs.fields("Props", "")))
            With f
                .Id = CInt(rs.fields("RtfId")) : .RttId = CInt(rs.fields("RttId")) : .RtId = CStr(rs.fields("RtId")) : .BaseFldId = CInt(rs.fields("DtfId"))
                .DataRng = CStr(rs.fields("DataRng", "")) : .Rf = CInt(rs.fields("Rf")) : .Cf = CInt(rs.fields("Cf")) : .Rt = CInt(rs.fields("Rt")) : .Ct = CInt(rs.fields("Ct"))
                .No = CInt(rs.fields("OrdNo")) : .Name = CStr(rs.fields("FldName")) : .RealName = CStr(rs.fields("RealName")) : .DataType = CStr(rs.fields("DataType", ""))
                .BaseType = CType(CInt(rs.fields("BaseType")), CESEnum_BaseType) : .InnerType = CStr(rs.fields("InnerType", "")) : .L = CInt(rs.fields("L"))
                .IsPk = CBool(rs.fields("IsPk")) : .IsIdentity = CBool(rs.fields("IsIdentity")) : .IsVirtual = CBool(rs.fields("IsVirtual")) : .IsVirtual_0 = .IsVirtual
                If t IsNot Nothing Then .DtName = t.Name : .SheetId = t.SheetId
                .FldLinks.LinkType = CType(ESObjXml.XmlToList(CStr(rs.fields("Links", "")), .FldLinks, "type"), Enum_LinkType)
                ESObjXml.XmlToList(CStr(rs.fields("Stds", "")), .FldStdList)
            End With
            Return f
        End Function

        ''' <summary>
        ''' Parses every field's range into Rf/Cf/Rt/Ct. False, with the message, when one is not
        ''' a cell or a block of cells.
        ''' </summary>
        Public Function ValidFldsRng(ByVal tab As ESRtTable) As Boolean
            ClearErr()
            For Each f As ESRtField In tab.Fields
                If f.IsVirtual AndAlso f.DataRng = "" Then Continue For
                If Not ParseRange(f.DataRng, f.Rf, f.Cf, f.Rt, f.Ct) Then
                    ErrNumber = -1
                    ErrDescription = "字段 " & f.Name & " 的区域 " & f.DataRng & " 不是有效的单元格地址"
                    Return False
                End If
                f.DataRng = UCase(f.DataRng.Replace("$", ""))
            Next
            Return True
        End Function

        ''' <summary>"B3" or "B3:D7" (with or without $) into first/last row and column, 1-based.</summary>
        Public Shared Function ParseRange(ByVal rng As String, ByRef rf As Integer, ByRef cf As Integer, ByRef rt As Integer, ByRef ct As Integer) As Boolean
            Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(If(rng, "").Replace("$", "").Trim(), "^([A-Za-z]{1,3})([0-9]{1,7})(?::([A-Za-z]{1,3})([0-9]{1,7}))?$")
            If Not m.Success Then Return False
            Dim col = Function(s As String) s.ToUpper().Aggregate(0, Function(a, ch) a * 26 + (AscW(ch) - 64))
            Dim r1 As Integer = CInt(m.Groups(2).Value), c1 As Integer = col(m.Groups(1).Value)
            Dim r2 As Integer = If(m.Groups(3).Success, CInt(m.Groups(4).Value), r1), c2 As Integer = If(m.Groups(3).Success, col(m.Groups(3).Value), c1)
            If r1 < 1 OrElse r2 < 1 OrElse c1 > 16384 OrElse c2 > 16384 OrElse r1 > 1048576 OrElse r2 > 1048576 Then Return False
            rf = Math.Min(r1, r2) : rt = Math.Max(r1, r2) : cf = Math.Min(c1, c2) : ct = Math.Max(c1, c2)
            Return True
        End Function

        ''' <summary>
        ''' Adds a new table to its template with its fields, the database table and its columns
        ''' behind it; createNow also makes the real table.
        ''' </summary>
        Public Function Add(ByVal tab As ESRtTable, Optional ByVal createNow As Boolean = False) As Boolean
            ClearErr()
            Try
                If tab.DtId = 0 Then
                    If tab.RealName = "" Then tab.RealName = tab.Name
                    Exec("insert into es_dt (DtName, RealName, Created, CreUid, CreTime) values (?, ?, 0, ?, now())", tab.Name, tab.RealName, UserId())
                    tab.DtId = CInt(Dba.LastInsertId)
                End If
                Exec("insert into es_rtt (RtId, DtId) values (?, ?)", CInt(Val(tab.RtId)), tab.DtId)
                tab.Id = CInt(Dba.LastInsertId)
                If Not SaveTable(tab) Then Return False
                If Not UpdateFlds(tab) Then Return False
                Return Not createNow OrElse CreateTable(tab)
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        ''' <summary>Maps a template table onto an existing database table: fields go to its columns by name; new names become new columns.</summary>
        Public Function MapToTable(ByVal tab As ESRtTable, ByVal dtId As Integer) As Boolean
            ClearErr()
            Try
                Using rs As IESRecordset = Query("select DtName, RealName, Created from es_dt where DtId = ?", dtId)
                    If rs.eof Then Throw New ApplicationException("数据表不存在: " & dtId)
                    tab.DtId = dtId : tab.Name = CStr(rs.fields("DtName")) : tab.RealName = CStr(rs.fields("RealName")) : tab.Created = CBool(rs.fields("Created"))
                End Using
                If CInt(Scalar("select count(*) from es_rtt where RtId = ? and DtId = ? and RttId <> ?", CInt(Val(tab.RtId)), dtId, tab.Id)) > 0 Then
                    ErrNumber = 10104 : ErrDescription = "同一个模板的同一个数据表不能出现在多个sheet中"
                    Return False
                End If
                For Each f As ESRtField In tab.Fields
                    Dim v As Object = Scalar("select DtfId from es_dtf where DtId = ? and FldName = ?", dtId, f.Name)
                    If v IsNot Nothing Then f.BaseFldId = CInt(v)
                Next
                If tab.Id = 0 Then Return Add(tab, False)
                Exec("update es_rtt set DtId = ? where RttId = ?", dtId, tab.Id)
                Return SaveTable(tab) AndAlso UpdateFlds(tab)
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        ''' <summary>Writes the table's own settings and its name (renaming the real table when made).</summary>
        Public Function SaveTable(ByVal tab As ESRtTable) As Boolean
            ClearErr()
            Try
                Exec("update es_rtt set Alias=?, Style=?, OrdNo=?, SheetId=?, SheetName=?, ExtDownward=?, ExtRightward=?, Hidden=?, Required=?, NotSaveEmptyVal=?, ShowType=?, StatisticPos=?, StatisticType=?, SysFldOrd=?, LabelColor=?, InLinkServer=? where RttId=?",
                     If(tab.Alias, ""), CInt(tab.Style), tab.Num, tab.SheetId, If(tab.SheetName, ""), tab.ExtDownward, tab.ExtRightward, tab.Hidden, tab.Required, tab.NotSaveEmptyVal,
                     CInt(tab.ShowType), CInt(tab.StatisticPos), CInt(tab.StatisticType), If(tab.SysFldOrd, ""), tab.LabelColor, tab.InLinkServer, tab.Id)
                If Not tab.InLinkServer Then tab.RealName = tab.Name
                Using rs As IESRecordset = Query("select RealName from es_dt where DtId = ?", tab.DtId)
                    Dim oldReal As String = If(rs.eof, tab.RealName, CStr(rs.fields("RealName")))
                    If tab.Created AndAlso oldReal <> tab.RealName Then Exec("rename table " & Q(oldReal) & " to " & Q(tab.RealName))
                End Using
                Exec("update es_dt set DtName = ?, RealName = ? where DtId = ?", tab.Name, tab.RealName, tab.DtId)
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        ''' <summary>Writes every field of the table: new ones (Id 0) are added, with a new column where the field has none.</summary>
        Public Function UpdateFlds(ByVal tab As ESRtTable, Optional ByVal b As Boolean = False, Optional ByVal c As Object = Nothing, Optional ByVal d As Boolean = False) As Boolean
            ClearErr()
            Try
                For Each f As ESRtField In tab.Fields
                    SaveField(tab, f)
                Next
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        Friend Sub SaveField(ByVal tab As ESRtTable, ByVal f As ESRtField)
            If f.RealName = "" OrElse Not tab.InLinkServer Then f.RealName = f.Name
            f.RttId = tab.Id : f.RtId = tab.RtId : f.DtName = tab.Name : f.SheetId = tab.SheetId
            If f.BaseFldId = 0 Then
                Exec("insert into es_dtf (DtId, FldName, RealName) values (?, ?, ?)", tab.DtId, f.Name, f.RealName)
                f.BaseFldId = CInt(Dba.LastInsertId)
                If tab.Created Then Exec("alter table " & Q(tab.RealName) & " add column " & ColumnDef(f))
            ElseIf tab.Created Then
                Dim old As Object = Scalar("select RealName from es_dtf where DtfId = ?", f.BaseFldId)
                If old IsNot Nothing Then Exec("alter table " & Q(tab.RealName) & " change column " & Q(CStr(old)) & " " & ColumnDef(f))
            End If
            Exec("update es_dtf set FldName=?, RealName=?, DataType=?, BaseType=?, InnerType=?, L=?, IsPk=?, IsIdentity=?, IsVirtual=?, OrdNo=? where DtfId=?",
                 f.Name, f.RealName, If(f.DataType, ""), CInt(f.BaseType), If(f.InnerType, ""), f.L, f.IsPk, f.IsIdentity, f.IsVirtual, f.No, f.BaseFldId)
            If f.Id = 0 Then
                Exec("insert into es_rtf (RttId, RtId, DtfId) values (?, ?, ?)", tab.Id, CInt(Val(tab.RtId)), f.BaseFldId)
                f.Id = CInt(Dba.LastInsertId)
            End If
            Exec("update es_rtf set DtfId=?, FldName=?, DataRng=?, Rf=?, Cf=?, Rt=?, Ct=?, OrdNo=?, Props=?, Links=?, Stds=? where RtfId=?",
                 f.BaseFldId, f.Name, If(f.DataRng, ""), f.Rf, f.Cf, f.Rt, f.Ct, f.No, f.PropsXml(), ESObjXml.ListToXml(f.FldLinks, "type", CInt(f.FldLinks.LinkType)), ESObjXml.ListToXml(f.FldStdList), f.Id)
            f.IsVirtual_0 = f.IsVirtual : f.DataEncrypt_0 = f.DataEncrypt
        End Sub

        ''' <summary>Removes a table from its template; the database table goes too when no template maps onto it any more.</summary>
        Public Function Delete(ByVal tab As ESRtTable) As Boolean
            ClearErr()
            Try
                Exec("delete from es_rtf where RttId = ?", tab.Id)
                Exec("delete from es_rt_attch where RttId = ?", tab.Id)
                Exec("delete from es_rtt where RttId = ?", tab.Id)
                If CInt(Scalar("select count(*) from es_rtt where DtId = ?", tab.DtId)) = 0 Then
                    If tab.Created Then Exec("drop table if exists " & Q(tab.RealName))
                    Exec("delete from es_dtf where DtId = ?", tab.DtId)
                    Exec("delete from es_dt where DtId = ?", tab.DtId)
                End If
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        ''' <summary>Removes fields (by id) from a table; a column no template uses any more goes too.</summary>
        Public Function DeleteFlds(ByVal tab As ESRtTable, ByVal ParamArray ids() As Object) As Boolean
            ClearErr()
            Try
                For Each o As Object In ids
                    Dim f As ESRtField = tab.Fields.ItemById(CInt(o))
                    Exec("delete from es_rtf where RtfId = ?", CInt(o))
                    If f Is Nothing Then Continue For
                    tab.Fields.Remove(f)
                    If CInt(Scalar("select count(*) from es_rtf where DtfId = ?", f.BaseFldId)) = 0 Then
                        If tab.Created Then Exec("alter table " & Q(tab.RealName) & " drop column " & Q(f.RealName))
                        Exec("delete from es_dtf where DtfId = ?", f.BaseFldId)
                    End If
                Next
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        ''' <summary>Makes the real table that holds the data: the system columns and one column a field.</summary>
        Public Function CreateTable(ByVal tab As ESRtTable) As Boolean
            ClearErr()
            Try
                Dim cols As New List(Of String) From {SysColumns}
                For Each f As ESRtField In tab.Fields
                    If Not f.IsVirtual Then cols.Add(ColumnDef(f))
                Next
                Exec("create table if not exists " & Q(tab.RealName) & " (" & String.Join(", ", cols) & ", KEY (`" & GetExcelServerFieldName(CESEnum_SysFld.SysRcId) & "`))")
                Exec("update es_dt set Created = 1 where DtId = ?", tab.DtId)
                tab.Created = True
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        ''' <summary>Drops the real table (its data goes with it); the definitions stay.</summary>
        Public Function DropTable(ByVal tab As ESRtTable) As Boolean
            ClearErr()
            Try
                Exec("drop table if exists " & Q(tab.RealName))
                Exec("update es_dt set Created = 0 where DtId = ?", tab.DtId)
                tab.Created = False
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        Friend Shared Function ColumnDef(ByVal f As ESRtField) As String
            Dim t As String = f.InnerType.Replace("auto_increment", "").Trim()
            If Not Text.RegularExpressions.Regex.IsMatch(t, "^[a-zA-Z]+(\([0-9, ]+\))?$") Then t = "varchar(255)"
            Return Q(f.RealName) & " " & t & " NULL"
        End Function

        ''' <summary>A quoted identifier.</summary>
        Friend Shared Function Q(ByVal name As String) As String
            Return "`" & name.Replace("`", "") & "`"
        End Function

        Private Shared Function UserId() As Integer
            Return If(SessionContext.ConnState Is Nothing, 0, SessionContext.ConnState.loginInfo.userId)
        End Function

        ''' <summary>The table and its fields as XML (read back by FromXml).</summary>
        Friend Shared Function TableToXml(ByVal tab As ESRtTable) As String
            Dim d As New XmlDocument
            Dim e As XmlElement = ESObjXml.ToElement(d, "table", tab)
            Dim fs As XmlElement = CType(e.AppendChild(d.CreateElement("Fields")), XmlElement)
            For Each f As ESRtField In tab.Fields
                Dim x As XmlElement = ESObjXml.ToElement(d, "f", f)
                x.SetAttribute("Props", f.PropsXml())
                ' Its links and standards go in FldLinks and FldStds, where the save-as wizards rename tables.
                Dim ls As XmlElement = CType(x.AppendChild(d.CreateElement("FldLinks")), XmlElement), ss As XmlElement = CType(x.AppendChild(d.CreateElement("FldStds")), XmlElement)
                ls.SetAttribute("type", CStr(CInt(f.FldLinks.LinkType)))
                For Each l As ESRtFldLink In f.FldLinks : ls.AppendChild(ESObjXml.ToElement(d, "i", l)) : Next
                For Each st As ESRtFldStd In f.FldStdList : ss.AppendChild(ESObjXml.ToElement(d, "i", st)) : Next
                fs.AppendChild(x)
            Next
            Return e.OuterXml
        End Function

        ''' <summary>Adds the table written by ESRtTable.ToXml to tb's template (tb.RtId); create also makes the real table.</summary>
        Public Function FromXml(ByVal node As XmlElement, ByVal tb As ESRtTable, Optional ByVal create As Boolean = False) As Boolean
            Dim rtId As String = tb.RtId
            ESObjXml.FromElement(node, tb)
            If node.HasAttribute("RealName") AndAlso node.GetAttribute("RealName") <> "" Then tb.Name = node.GetAttribute("RealName")
            tb.RtId = rtId : tb.Id = 0 : tb.DtId = 0 : tb.RealName = "" : tb.Created = False : tb.Fields.Clear()
            For Each x As XmlElement In node.SelectNodes("Fields/f")
                Dim f As New ESRtField
                f.LoadProps(x.GetAttribute("Props"))
                ESObjXml.FromElement(x, f)
                f.Id = 0 : f.BaseFldId = 0
                tb.Fields.Add(f)
            Next
            ' A table that keeps its old name (the save-as wizards ignore case) goes on with the database
            ' table of that name.
            Dim dtId As Object = Nothing
            If String.Equals(node.GetAttribute("Name"), node.GetAttribute("OldName"), StringComparison.OrdinalIgnoreCase) Then dtId = Scalar("select DtId from es_dt where DtName = ?", node.GetAttribute("OldName"))
            If dtId IsNot Nothing Then Return MapToTable(tb, CInt(dtId))
            Return Add(tb, create)
        End Function

        ''' <summary>Copies the field settings of the XML onto the fields of tb with the same names and saves them.</summary>
        Public Function FldPropFromSXml(ByVal xml As String, ByVal path As String, ByVal tb As ESRtTable, ByVal renames As String) As Boolean
            ClearErr()
            Try
                Dim d As New XmlDocument : d.LoadXml(xml)
                For Each x As XmlElement In d.DocumentElement.SelectNodes("Fields/f")
                    Dim f As ESRtField = tb.Fields.Find(Function(a) a.Name = x.GetAttribute("Name"))
                    If f IsNot Nothing Then
                        Dim id As Integer = f.Id, fid As Integer = f.BaseFldId
                        f.LoadProps(x.GetAttribute("Props"))
                        f.FldLinks.LinkType = CType(ESObjXml.XmlToList(x("FldLinks").OuterXml, f.FldLinks, "type"), Enum_LinkType)
                        ESObjXml.XmlToList(x("FldStds").OuterXml, f.FldStdList)
                        f.Id = id : f.BaseFldId = fid
                    End If
                Next
                Return UpdateFlds(tb)
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function
    End Class
End Namespace
