Namespace CLDBCommon
    ''' <summary>A standard list: rows of a data table shown as a pick list, with its columns, paging and grouping.</summary>
    Public Class ESStdList
        Inherits ESStdDef
        Public Ds As New ESStdDataSource
        Public Distinct As Boolean
        Public ShowByFilter As Boolean
        Public NoPage As Boolean = True
        Public RepeatSel As Boolean
        Public PageSize As Integer = 50
        Public QryType As CESEnum_StdListQryType
        Public ThumbShowInGrid As Boolean
        Public MouseEnterShowPic As Boolean
        Public GrpType As CESEnum_ListGrpType
        Public ListFlds As New List(Of CESType_ListFld)
        ''' <summary>Filter and grouping handed in by the caller for one run; not stored.</summary>
        <Xml.Serialization.XmlIgnore> Public ExpSpec As String = ""
        <Xml.Serialization.XmlIgnore> Public GrpSpec As String = ""

        Public ReadOnly Property HasGrp As Boolean
            Get
                Return GrpType = CESEnum_ListGrpType.SelfClass
            End Get
        End Property

        Public ReadOnly Property CountListFld As Integer
            Get
                Return ListFlds.Count
            End Get
        End Property

        ''' <summary>The column at index, or (given a field id as text) the column of that field; Nothing when there is none.</summary>
        Public Function ListFld(ByVal index As Integer) As CESType_ListFld
            Return ListFlds(index)
        End Function

        Public Function ListFld(ByVal fldId As String) As CESType_ListFld
            Return ListFlds.Find(Function(f) CStr(f.FldId) = fldId)
        End Function

        Public Sub ClearListFld()
            ListFlds.Clear()
        End Sub

        Public Sub AddListFld(ByVal fld As CESType_ListFld)
            ListFlds.Add(fld)
        End Sub
    End Class
End Namespace
