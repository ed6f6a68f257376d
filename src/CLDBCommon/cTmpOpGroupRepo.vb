Namespace CLDBCommon
    ''' <summary>Operation groups of templates (es_tmp_opgrp, es_tmp_opgrp_rule).</summary>
    Public Class cTmpOpGroupRepo
        Inherits ESStdRepoBase

        ''' <summary>The groups of a template by name (opGroupId > 0: that group alone), with their rules in order.</summary>
        Public Function GetAll(ByVal rtId As String, Optional ByVal opGroupId As Integer = 0) As List(Of cTmpOpGroup)
            ClearErr()
            Try
                Dim res As New List(Of cTmpOpGroup)
                Using rs As IESRecordset = Query("SELECT * FROM es_tmp_opgrp WHERE RtId = ? AND (? = 0 OR OpGroupId = ?) ORDER BY OpGroupName", CInt(Val(rtId)), opGroupId, opGroupId)
                    Do Until rs.eof
                        res.Add(New cTmpOpGroup With {.OpGroupId = rs.fields("OpGroupId"), .OpGroupName = rs.fields("OpGroupName", ""), .RtId = CStr(rs.fields("RtId")),
                            .FormOp = rs.fields("FormOp", ""), .CreUid = rs.fields("CreUid", 0), .CreUName = rs.fields("CreUName", ""), .CreTime = rs.fields("CreTime", Date.MinValue),
                            .UpdUid = rs.fields("UpdUid", 0), .UpdUName = rs.fields("UpdUName", ""), .UpdTime = rs.fields("UpdTime", Date.MinValue)})
                        rs.MoveNext()
                    Loop
                End Using
                For Each g As cTmpOpGroup In res
                    Using rs As IESRecordset = Query("SELECT RuleId, RuleType, OrdNo, UpdTime FROM es_tmp_opgrp_rule WHERE OpGroupId = ? ORDER BY OrdNo", g.OpGroupId)
                        Do Until rs.eof
                            g.Rules.Add(New cTmpOpGroupRule With {.RuleId = rs.fields("RuleId"), .RuleType = rs.fields("RuleType", 0), .OrdNo = rs.fields("OrdNo", 0), .UpdTime = rs.fields("UpdTime", Date.MinValue)})
                            rs.MoveNext()
                        Loop
                    End Using
                Next
                Return res
            Catch ex As Exception
                SetErr(ex) : Return Nothing
            End Try
        End Function

        ''' <summary>False when another group of the same template has the name.</summary>
        Public Function CheckUnique(ByVal g As cTmpOpGroup) As Boolean
            ClearErr()
            Try
                Return CInt(Scalar("SELECT COUNT(*) FROM es_tmp_opgrp WHERE RtId = ? AND OpGroupName = ? AND OpGroupId <> ?", CInt(Val(g.RtId)), g.OpGroupName, g.OpGroupId)) = 0
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>Inserts (OpGroupId 0, which then receives the new id) or updates the group and replaces its rules.</summary>
        Public Function Save(ByVal g As cTmpOpGroup) As Boolean
            ClearErr()
            Try
                Dba.BeginTrans()
                Try
                    If g.OpGroupId = 0 Then
                        Exec("INSERT INTO es_tmp_opgrp (RtId, OpGroupName, FormOp, CreUid, CreUName, CreTime) VALUES (?, ?, ?, ?, ?, ?)", CInt(Val(g.RtId)), g.OpGroupName, g.FormOp, g.CreUid, g.CreUName, g.CreTime)
                        g.OpGroupId = CInt(Dba.LastInsertId)
                    Else
                        Exec("UPDATE es_tmp_opgrp SET OpGroupName = ?, FormOp = ?, UpdUid = ?, UpdUName = ?, UpdTime = ? WHERE OpGroupId = ?", g.OpGroupName, g.FormOp, g.UpdUid, g.UpdUName, g.UpdTime, g.OpGroupId)
                    End If
                    Exec("DELETE FROM es_tmp_opgrp_rule WHERE OpGroupId = ?", g.OpGroupId)
                    For Each r As cTmpOpGroupRule In g.Rules
                        Exec("INSERT INTO es_tmp_opgrp_rule (OpGroupId, RuleId, RuleType, OrdNo, UpdTime) VALUES (?, ?, ?, ?, ?)", g.OpGroupId, r.RuleId, r.RuleType, r.OrdNo, r.UpdTime)
                    Next
                    Dba.CommitTrans()
                Catch
                    Dba.RollbackTrans() : Throw
                End Try
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        Public Function Delete(ByVal opGroupId As Integer) As Boolean
            ClearErr()
            Try
                Exec("DELETE FROM es_tmp_opgrp_rule WHERE OpGroupId = ?", opGroupId)
                Exec("DELETE FROM es_tmp_opgrp WHERE OpGroupId = ?", opGroupId)
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function
    End Class
End Namespace
