Namespace CLDBCommon
    ''' <summary>The data types fields can take. Item takes an index or a type name.</summary>
    Public Class ESDataDomains
        Inherits List(Of ESDataDomain)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ESDataDomain
            Get
                Return Find(Function(d) String.Equals(d.Name, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Public Function ContainsKey(ByVal name As String) As Boolean
            Return Item(name) IsNot Nothing
        End Function

        ''' <summary>The type stored as innerType (e.g. "nvarchar(100)"); else the first text type.</summary>
        Public Function GetByInnerType(ByVal innerType As String) As ESDataDomain
            Return If(Find(Function(d) String.Equals(d.InnerType, innerType, StringComparison.OrdinalIgnoreCase)), Find(Function(d) d.BaseType = CESEnum_BaseType.cplSTRING))
        End Function

        ''' <summary>
        ''' The types every system has. MatchPattern holds comma-separated keywords: a field
        ''' whose name holds one gets the type (FieldDefinitionDialog, first type that matches).
        ''' </summary>
        Friend Shared Function BuiltIn() As ESDataDomains
            Dim l As New ESDataDomains
            Dim add = Sub(id As Integer, n As String, b As CESEnum_BaseType, it As String, len As Integer, pat As String)
                          l.Add(New ESDataDomain With {.Id = id, .Name = n, .BaseType = b, .InnerType = it, .DataLen = len, .MatchPattern = pat, .IsIdentity = (it = "int auto_increment")})
                      End Sub
            add(1, "文本", CESEnum_BaseType.cplSTRING, "varchar(255)", 255, "")
            add(2, "数值", CESEnum_BaseType.cplNUMBER, "decimal(18,4)", 18, "金额,单价,价格,数量,合计,amount,price,qty")
            add(3, "整数", CESEnum_BaseType.Int32, "int", 10, "序号,次数,年龄")
            add(4, "日期", CESEnum_BaseType.cplDATE, "date", 10, "日期,date")
            add(5, "日期时间", CESEnum_BaseType.DateTime, "datetime", 19, "时间,time")
            add(6, "长文本", CESEnum_BaseType.cplStringBlock, "text", 0, "")
            add(7, "图片", CESEnum_BaseType.cplIMG, "longblob", 0, "")
            add(8, "文件", CESEnum_BaseType.cplFILE, "longblob", 0, "")
            add(9, "自动编号", CESEnum_BaseType.esBaseTypeAuto, "int auto_increment", 10, "")
            Return l
        End Function
    End Class
End Namespace
