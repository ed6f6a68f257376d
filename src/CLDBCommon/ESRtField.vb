Namespace CLDBCommon
    ''' <summary>
    ''' A field of a template's table: the cells it covers (DataRng, parsed into Rf/Cf/Rt/Ct), the
    ''' database field behind it (BaseFldId, Name, RealName, DataType) and its fill settings.
    ''' </summary>
    Public Class ESRtField
        Public Id As Integer
        Public RttId As Integer
        Public RtId As String = ""
        Public BaseFldId As Integer
        Public Name As String = ""
        Public RealName As String = ""
        Public DtName As String = ""
        Public [Alias] As String = ""
        Public DataType As String = ""
        Public BaseType As CESEnum_BaseType
        Public InnerType As String = ""
        Public L As Integer
        Public IsIdentity As Boolean
        Public IsPk As Boolean
        Public IsVirtual As Boolean
        Public IsVirtual_0 As Boolean
        Public SheetId As Integer
        Public DataRng As String = ""
        Public Rf As Integer
        Public Cf As Integer
        Public Rt As Integer
        Public Ct As Integer
        Public No As Integer
        Public HeadMark As Integer
        Public GrpNo As Integer
        Public GrpOrdType As Integer
        ''' <summary>Slot 1-3 of the table's default sort (0 none) and its direction (1 ascending, 2 descending).</summary>
        Public OrdNo As Integer
        Public OrdType As Integer
        Public NotNull As Boolean
        Public NotNullCond As New ESNotNullCond
        Public Locked As Boolean
        Public Hidden As Boolean
        Public IsFindFld As Boolean
        Public NoClear As Boolean
        Public IsMerge As Boolean
        Public MergeDependFld As Integer
        Public FldSpecial As Boolean
        Public DateAutoPopup As Boolean
        Public DataEncrypt As Boolean
        Public DataEncrypt_0 As Boolean
        Public DataDecrypt As Boolean
        Public Prompt As String = ""
        Public FillPrompt As String = ""
        Public InputFingerPrint As Boolean
        Public FpTmpSource As Integer
        Public RtnTypeOnFpMatched As Integer
        Public RtnOnFpMatched As String = ""
        Public RtnOnFpMatchFail As String = ""
        Public ScopeOfFpMatch As Integer
        Public RtfIdForFpMatch As Integer
        Public FldMeanForFpMatch As Integer
        Public FpTmpTable As Integer
        Public FpTmpFldId As Integer
        Public ShowFld As Integer
        Public SpecialBaseType As CESEnum_SpecialBaseType
        Public PropBinds As New List(Of ESRtFldPropBind)
        Public DataFormat As String = ""
        Public DFApplyToStdList As Boolean
        Public LinkType As Enum_LinkType
        Public FldLinks As New ESRtFldLinks
        Public StdType As CESEnum_StdType
        Public StdId As Integer
        Public StdName As String = ""
        Public ListFill As String = ""
        Public FldStdList As New List(Of ESRtFldStd)
        Public FldIdBinds As New List(Of ESRtFldStd_BindTo)
        Public HasBindFld As Boolean
        ''' <summary>The fill condition of the field's standards; a field-name standard keeps its "may be changed" flag in StdMia.</summary>
        Public OpCondSpec As String = ""
        Public StdMia As Boolean
        Public Is2dBarcode As Boolean
        Public IsSignature As Boolean
        Public IsOCR As Boolean
        Public OverPrint As Boolean
        Public NoPrint As Boolean

        ''' <summary>Table and field name, as the expressions write them.</summary>
        Public ReadOnly Property FullName As String
            Get
                Return DtName & "." & Name
            End Get
        End Property

        ''' <summary>The settings kept in the Props column: the plain fields without a column of their own.</summary>
        Friend Function PropsXml() As String
            Dim d As New XmlDocument
            Dim e As XmlElement = ESObjXml.ToElement(d, "f", Me)
            For Each c As String In ColumnFields
                e.RemoveAttribute(c)
            Next
            e.SetAttribute("Cond", NotNullCond.Cond) : e.SetAttribute("Spec", NotNullCond.Spec) : e.SetAttribute("Distinct", CStr(NotNullCond.Distinct))
            Return e.OuterXml
        End Function

        Friend Sub LoadProps(ByVal xml As String)
            If String.IsNullOrEmpty(xml) Then Exit Sub
            Dim d As New XmlDocument : d.LoadXml(xml)
            ESObjXml.FromElement(d.DocumentElement, Me)
            NotNullCond.Cond = d.DocumentElement.GetAttribute("Cond") : NotNullCond.Spec = d.DocumentElement.GetAttribute("Spec")
            NotNullCond.Distinct = d.DocumentElement.GetAttribute("Distinct") = "True"
            DataEncrypt_0 = DataEncrypt
        End Sub

        Friend Shared ReadOnly ColumnFields As String() = {"Id", "RttId", "RtId", "BaseFldId", "Name", "RealName", "DtName", "SheetId", "DataRng", "Rf", "Cf", "Rt", "Ct", "No", "DataType", "BaseType", "InnerType", "L", "IsIdentity", "IsPk", "IsVirtual", "IsVirtual_0", "DataEncrypt_0"}
    End Class
End Namespace
