Namespace CLDBCommon
    ''' <summary>
    ''' A data table of a template: the database table it maps to (DtId, Name, RealName), its
    ''' layout on the sheet (Style, SheetId, extension flags), its fields and attached fields.
    ''' </summary>
    Public Class ESRtTable
        Public Id As Integer
        Public RtId As String = ""
        Public DtId As Integer
        Public Name As String = ""
        Public RealName As String = ""
        Public [Alias] As String = ""
        Public Style As CESEnum_TabStyle = CESEnum_TabStyle.simple
        Public Num As Integer
        Public SheetId As Integer
        Public SheetName As String = ""
        Public Created As Boolean
        Public ExtDownward As Boolean
        Public ExtRightward As Boolean
        Public Hidden As Boolean
        Public Required As Boolean
        Public NotSaveEmptyVal As Boolean
        Public ShowType As CESEnum_CrossTabShowType
        Public StatisticPos As CESEnum_StatisticPos
        Public StatisticType As CESEnum_StatisticType
        Public SysFldOrd As String = ""
        Public LabelColor As Integer = &HFFFFFF Or &HFF000000
        Public InLinkServer As Boolean
        Public Fields As New ESRtFields
        Public AttchFields As New List(Of ESAttchField)
        Public ErrNumber As Integer
        Public ErrDescription As String = ""

        ''' <summary>The ids of the fields and of the unbound attached fields, in their order (No).</summary>
        Public ReadOnly Property AllFldIds As List(Of Integer)
            Get
                Return Fields.Select(Function(f) New KeyValuePair(Of Integer, Integer)(f.No, f.Id)).Concat(
                    AttchFields.Where(Function(a) a.BindRtfId = 0).Select(Function(a) New KeyValuePair(Of Integer, Integer)(a.No, a.Id))).OrderBy(Function(p) p.Key).Select(Function(p) p.Value).ToList()
            End Get
        End Property

        ''' <summary>The name of the linked server's table that holds the data (the real name once created); "" for a table of the system database.</summary>
        Public Function DsName(Optional ByVal quoted As Boolean = True) As String
            If Not InLinkServer Then Return ""
            Dim s As String = If(RealName <> "", RealName, Name)
            Return If(quoted, "`" & s & "`", s)
        End Function

        ''' <summary>Writes the table and its fields as XML (the form ESRtTableRepo.FromXml reads).</summary>
        Public Function ToXml(ByRef xml As String) As Boolean
            Try
                ErrNumber = 0 : ErrDescription = ""
                xml = ESRtTableRepo.TableToXml(Me)
                Return True
            Catch ex As Exception
                ErrNumber = -1 : ErrDescription = ex.Message
                Return False
            End Try
        End Function
    End Class
End Namespace
