Namespace CLDBCommon
    ''' <summary>Reads and writes single settings of template fields (es_rtf): not-null condition, number format, standards, links.</summary>
    Public Class ESRtFieldRepo
        Inherits ESStdRepoBase

        Private Const FieldSql As String = "select f.RtfId,f.RttId,f.RtId,f.DtfId,f.DataRng,f.Rf,f.Cf,f.Rt,f.Ct,f.OrdNo,f.Props,f.Links,f.Stds,c.FldName,c.RealName,c.DataType,c.BaseType,c.InnerType,c.L,c.IsPk,c.IsIdentity,c.IsVirtual,d.DtName from es_rtf f join es_dtf c on c.DtfId = f.DtfId join es_rtt t on t.RttId = f.RttId join es_dt d on d.DtId = t.DtId"

        ''' <summary>A field by its id, with its table's name.</summary>
        Public Function GetOne(ByVal rtfId As Object) As ESRtField
            ClearErr()
            Try
                Using rs As IESRecordset = Query(FieldSql & " where f.RtfId = ?", CInt(Val(rtfId)))
                    If rs.eof Then Return Nothing
                    Dim f As ESRtField = ESRtTableRepo.ReadField(rs, Nothing)
                    f.DtName = CStr(rs.fields("DtName"))
                    Return f
                End Using
            Catch ex As Exception
                SetErr(ex)
                Return Nothing
            End Try
        End Function

        ''' <summary>False when another field of the table has this name or alias (ErrNumber stays 0), or on an error.</summary>
        Public Function CheckUnique(ByVal fld As ESRtField, ByVal name As String) As Boolean
            ClearErr()
            Try
                Using rs As IESRecordset = Query(FieldSql & " where f.RttId = ? and f.RtfId <> ?", fld.RttId, fld.Id)
                    Do While Not rs.eof
                        Dim o As ESRtField = ESRtTableRepo.ReadField(rs, Nothing)
                        If String.Equals(o.Name, name, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(o.Alias, name, StringComparison.OrdinalIgnoreCase) Then
                            ' A duplicate leaves ErrNumber at 0; only a failed lookup sets it.
                            Return False
                        End If
                        rs.MoveNext()
                    Loop
                End Using
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        Private Function SaveProps(ByVal f As ESRtField) As Boolean
            ClearErr()
            Try
                Exec("update es_rtf set Props = ?, Links = ?, Stds = ? where RtfId = ?", f.PropsXml(), ESObjXml.ListToXml(f.FldLinks, "type", CInt(f.FldLinks.LinkType)), ESObjXml.ListToXml(f.FldStdList), f.Id)
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        Public Function SaveNotNullCond(ByVal f As ESRtField) As Boolean
            Return SaveProps(f)
        End Function

        Public Function RemoveNotNullCond(ByVal f As ESRtField) As Boolean
            f.NotNullCond.Cond = "" : f.NotNullCond.Spec = "" : f.NotNullCond.Distinct = False
            Return SaveProps(f)
        End Function

        Public Function SaveDataFormat(ByVal f As ESRtField) As Boolean
            Return SaveProps(f)
        End Function

        Public Function RemoveDataFormat(ByVal f As ESRtField) As Boolean
            f.DataFormat = "" : f.DFApplyToStdList = False
            Return SaveProps(f)
        End Function

        Public Function SaveStds(ByVal f As ESRtField) As Boolean
            Return SaveProps(f)
        End Function

        Public Function RemoveStds(ByVal f As ESRtField) As Boolean
            f.FldStdList.Clear() : f.StdType = CESEnum_StdType.None : f.StdId = 0 : f.StdName = ""
            Return SaveProps(f)
        End Function

        Public Function SaveLink(ByVal f As ESRtField) As Boolean
            f.LinkType = f.FldLinks.LinkType
            Return SaveProps(f)
        End Function

        Public Function RemoveLink(ByVal f As ESRtField) As Boolean
            f.FldLinks.Clear() : f.FldLinks.LinkType = Enum_LinkType.ltNone : f.LinkType = Enum_LinkType.ltNone
            Return SaveProps(f)
        End Function
    End Class
End Namespace
