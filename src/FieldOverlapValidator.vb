Option Compare Text

Imports ObtaTor
Imports CLDBCommon

Module FieldOverlapValidator

    '检查本表不同字段是否有重叠区域的
    Public Function ValidateFieldOverlaps(rtTables As ESRtTables) As Boolean
        ' When FldsOverlap reports an overlap, s1 is appended to the prompt as the list of
        ' overlapping areas.
        Dim s1 As String = ""
        If rtTables.FldsOverlap(s1) Then
            ' Only an explicit Yes lets the save continue; any other answer returns False.
            If ObtaTor.ErrorControl.EchoMsg(DpiScaler.LocalizeText("R21312", "本表字段与其他表字段区域有重叠，是否继续保存？重叠区域如下: ") & vbCrLf & s1, MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                Return True
            Else
                Return False
            End If
        End If
        ' If no overlap is reported, the save proceeds without asking.
        Return True
    End Function
    '检查本表(RtTable)不同字段是否有重叠区域的
    Public Function ValidateTableFieldOverlaps(ByVal rtTable As ESRtTable) As Boolean
        Dim dba As IDBAccessor = DBHelper.CreateDba2Local(SessionContext.ConnState.db)
        Dim params As New cESParams
        DBHelper.SetCol(params, "RtId", rtTable.RtId)
        Dim rsid As Integer
        rsid = rtTable.Id
        DBHelper.SetCol(params, "RttId", rsid)
        Dim rs As IESRecordset = Nothing
        Dim s As String = ""
        ' The self-join treats each field area as a rectangle; two areas overlap when, for both
        ' rows and columns, the distance between their centres is at most the sum of their
        ' half-extents. For example, rows 1–3 and 3–5 have centres 2 and 4, a distance of 2, and
        ' half-extents 1+1=2, so touching edges count as overlap. Pairs must share the rtId and
        ' sheet and have different rtfIds.
        s = "select t1.DtName as DtName1,t1.FldName as FldName1,t1.DataRng as DataRng1," & _
"t2.DtName as DtName2,t2.FldName as FldName2,t2.DataRng as DataRng2 from es_v_rtfs t1, es_v_rtfs t2 where abs((t1.Rt + t1.Rf)/2.0 - (t2.rt + t2.rf)/2.0) <= (t1.Rt - t1.Rf)/2.0 + (t2.rt - t2.rf)/2.0 and abs((t1.Ct+t1.Cf)/2.0-(t2.Ct+t2.Cf)/2.0)<=(t1.Ct-t1.Cf)/2.0+(t2.Ct-t2.Cf)/2.0 and t1.rtId=t2.rtId and t1.rtId= ? and t1.RttId =? and t1.sheetId =t2.sheetId and t1.rtfId<>t2.rtfId"
        Dim s1 As String, R1 As String, R2 As String, s2 As String
        rs = dba.ExecQuery(s, params)
        s1 = ""
        Using rs
            If rs.rowCount > 0 Then
                s2 = ""
                Do While Not rs.eof
                    ' Each side of a pair is labelled as table.field[range].
                    R1 = rs.fields("DtName1") & "." & rs.fields("FldName1") & "[" & rs.fields("DataRng1") & "]"
                    R2 = rs.fields("DtName2") & "." & rs.fields("FldName2") & "[" & rs.fields("DataRng2") & "]"
                    ' Each pair comes back twice, as (A,B) and (B,A). Storing R1 & R2 lets the
                    ' mirrored row be skipped.
                    If PubFunc.ItemExists(R2 & R1, s1) Then
                        rs.MoveNext()
                    Else
                        PubFunc.AppItemToList(R1 & R2, s1)
                        ' s1 holds only the keys used to skip mirrored rows, while s2 collects the
                        ' readable "A 和 B" pairs for the message.
                        s2 = PubFunc.AppItemToList(R1 & DpiScaler.LocalizeText("R27543", "和") & R2, s2)
                        rs.MoveNext()
                    End If

                Loop
                ' The prompt appears only when the query returned rows, and any answer but Yes
                ' blocks the save.
                If ErrorControl.EchoMsg(DpiScaler.LocalizeText("R21312", "本表字段与其他表字段区域有重叠，是否继续保存？重叠区域如下: ") & vbCrLf & s2, MessageBoxButtons.YesNo) <> System.Windows.Forms.DialogResult.Yes Then Return False
            End If
            rs.Close()
        End Using
        ' Reached when no overlap was found or the user confirmed.
        Return True
    End Function
End Module
