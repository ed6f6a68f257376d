Namespace CLDBCommon
    ''' <summary>The parts of a field's standard (auto id, 2D barcode, ID card, OCR) as the field's binds.</summary>
    Partial Public Class ESRtFieldRepo

        ''' <summary>Makes f.FldIdBinds the parts of auto id stdId, keeping the field each part was bound to before.</summary>
        Public Function GetIdPart(ByVal f As ESRtField, ByVal stdId As Integer) As Boolean
            Dim r As New ESStdAutoIdRepo : r.Connect(SessionContext.ConnState)
            Dim a As ESStdAutoId = r.GetOne(stdId)
            If a Is Nothing Then ErrNumber = r.ErrNumber : ErrDescription = r.ErrDescription : Return False
            Dim parts As New List(Of ESRtFldStd_BindTo)
            For Each p As CESType_IdPart In a.Parts
                Dim content As Object = Choose(Math.Max(1, Math.Min(CInt(p.PartType), 5)), p.FixText, p.SysVar, p.YmdStyle, p.NumLen, "")
                parts.Add(New ESRtFldStd_BindTo With {.PartId = p.PartId, .Type = p.PartType, .Content = CStr(content)})
            Next
            Return SetBinds(f, parts)
        End Function

        ''' <summary>Makes f.FldIdBinds the parts of 2D-barcode model stdId.</summary>
        Public Function Get2dBarcodePart(ByVal f As ESRtField, ByVal stdId As Integer) As Boolean
            Dim r As New ESStd2dBarCodeRepo : r.Connect(SessionContext.ConnState)
            Dim b As ESStd2dBarCode = r.GetOne(stdId)
            If b Is Nothing Then ErrNumber = r.ErrNumber : ErrDescription = r.ErrDescription : Return False
            Return SetBinds(f, b.Parts.Select(Function(p) New ESRtFldStd_BindTo With {.PartId = p.PartId, .Content = p.PartName}).ToList)
        End Function

        ''' <summary>Makes f.FldIdBinds the values an ID-card reader standard (stdId) gives.</summary>
        Public Function GetInfoCollectionPart(ByVal f As ESRtField, ByVal stdId As Integer) As Boolean
            Return GetOCRPart(f, stdId)
        End Function

        ''' <summary>Makes f.FldIdBinds the results of recognition standard stdId (OCRPartType 0 header, 1 line item).</summary>
        Public Function GetOCRPart(ByVal f As ESRtField, ByVal stdId As Integer) As Boolean
            ClearErr()
            Dim t As Object = Scalar("select std_type from es_std where id = ?", stdId)
            Dim o As ESStdOCR = LoadDef(Of ESStdOCR)(If(t Is Nothing, -1, CInt(t)), "", stdId)
            If o Is Nothing Then Return False
            Return SetBinds(f, o.ResultParts.Select(Function(p) New ESRtFldStd_BindTo With {.PartId = p.PartId, .Content = p.PartName, .OCRPartType = If(p.PartType = 0, 0, 1)}).ToList)
        End Function

        Private Shared Function SetBinds(ByVal f As ESRtField, ByVal parts As List(Of ESRtFldStd_BindTo)) As Boolean
            For Each p As ESRtFldStd_BindTo In parts
                Dim was As ESRtFldStd_BindTo = f.FldIdBinds.Find(Function(b) b.PartId = p.PartId AndAlso p.PartId <> 0)
                If was IsNot Nothing Then p.BindRtfId = was.BindRtfId : p.BindRtfName = was.BindRtfName
            Next
            f.FldIdBinds = parts
            Return True
        End Function
    End Class
End Namespace
