Namespace CLDBCommon
    ''' <summary>
    ''' The settings of a template shown on the property pages (protection, save and print
    ''' prompts, web filling, export, watermark...); kept as the XML element &lt;Prop .../&gt;.
    ''' </summary>
    Public Class cTmpProp
        Public ProtectType As CESEnum_ProtectType
        Public ProtectPwd As String = ""
        Public ProtectOnOpen, ProtectOnExport, ProtectOnExportChg, LocalUnprotect As Boolean
        Public SelLockedCell, LockFormula, CalculationFormula, CalculationFormulaUpd, SetFormat As Boolean
        Public NoPaste, PasteVOnly, PasteKeepFormula, CheckDataType, CheckValid As Boolean
        Public SaveFile, IgnoreFile, SaveFileInNFS, InheritNFS, PopWinOnSave, CloseAfterSave, NoPromptAfterSave As Boolean
        Public PromptNext, PromptNextSilent, QrySaveLocal, QryClosePromptSave As Boolean
        Public PromptPrint As CESEnum_PromptPrint
        Public NoSaveNoPrint, UseWfPrintRead As Boolean
        Public PrintTimes As Integer
        Public TimingSave As Boolean
        Public TimingSaveInterval As Integer
        Public TimingSaveIntervalUnit As CESEnum_TimeUnit
        Public AutoSaveFillRtfIds As String = ""
        Public MakeWeb, WebFillable, CanDownload As Boolean
        Public MakeThumbnail, ThumbShowInGrid, MouseEnterShowPic, DisableExlEventWhenGetFinger As Boolean
        Public AllowSysCol, ExportSysCol, MergeLink, EnableShareDoc, LockSyncData As Boolean
        Public RelDocAdminDel, RelDocSelfDel, ShowRelDocMark, ForbiddenCopyNew As Boolean
        Public RepType As Integer = 1
        Public CycleType As Integer
        Public ExportFileType As CESEnum_ExportFileType
        Public WaterMarkingUseType As CESEnum_WaterMarkingUseType
        Public ESWaterMarking As ESWaterMarking

        Public Function ToXml() As String
            Dim d As New XmlDocument
            d.LoadXml(TmpXml.ToXml(Me, "Prop"))
            If ESWaterMarking IsNot Nothing Then
                Dim w As New XmlDocument
                w.LoadXml(ESWaterMarking.ToXml())
                d.DocumentElement.AppendChild(d.ImportNode(w.DocumentElement, True))
            End If
            Return d.DocumentElement.OuterXml
        End Function

        Public Sub FromXml(ByVal xml As String)
            If String.IsNullOrEmpty(xml) Then Exit Sub
            Dim d As New XmlDocument With {.XmlResolver = Nothing}
            d.LoadXml(xml)
            TmpXml.Read(Me, d.DocumentElement)
            Dim w As XmlElement = TryCast(d.DocumentElement.SelectSingleNode("WaterMarking"), XmlElement)
            If w IsNot Nothing Then ESWaterMarking = New ESWaterMarking : ESWaterMarking.FromXml(w)
        End Sub
    End Class
End Namespace
