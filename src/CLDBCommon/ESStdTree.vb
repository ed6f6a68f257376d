Namespace CLDBCommon
    ''' <summary>
    ''' A standard tree: fixed values with parent keys, or a data table read by grade fields, by a
    ''' code split into levels (CodeLen "2,2,3" or one width for every level) or by key and parent key.
    ''' </summary>
    Public Class ESStdTree
        Inherits ESStdDef
        Public Ds As New ESStdDataSource
        Public ValSet As New ESStdValSet
        Public Style As CESEnum_TreeStyle
        Public CodeFldId As Integer
        Public CodeFldName As String = ""
        Public DispFldId As Integer
        Public DispFldName As String = ""
        Public KeyFldId As Integer
        Public KeyFldName As String = ""
        Public FKeyFldId As Integer
        Public FKeyFldName As String = ""
        Public CodeLen As String = ""
        Public OrdBy As Integer
        Public OrdType As Integer = CESEnum_OrdType.Asc
        Public SortFlds As String = ""
        Public SplitChar As String = ","
        Public LeafOnly As Boolean
        Public Distinct As Boolean
        Public GradeFlds As New List(Of ESStdTreeGradeFld)

        Public Sub ClearGradeFlds()
            GradeFlds.Clear()
        End Sub

        Public Sub AddGradeFld(ByVal index As Integer, ByVal fldId As Integer, ByVal fldName As String, ByVal ordType As Integer)
            GradeFlds.Insert(Math.Min(index, GradeFlds.Count), New ESStdTreeGradeFld With {.FldId = fldId, .FldName = fldName, .OrdType = ordType})
        End Sub

        Public Function GradeFldsCount() As Integer
            Return GradeFlds.Count
        End Function

        ''' <summary>The field, name and order of grade level index; False (with ErrDescription) when there is no such level.</summary>
        Public Function GradeFld(ByVal index As Integer, ByRef fldId As Integer, ByRef fldName As String, ByRef ordType As Integer) As Boolean
            If index < 0 OrElse index >= GradeFlds.Count Then ErrNumber = 54352 : ErrDescription = "no grade " & index : Return False
            With GradeFlds(index)
                fldId = .FldId : fldName = .FldName : ordType = .OrdType
            End With
            Return True
        End Function
    End Class
End Namespace
