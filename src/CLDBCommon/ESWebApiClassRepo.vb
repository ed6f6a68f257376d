Namespace CLDBCommon
    ''' <summary>Reads and saves the classes of web APIs (es_std_class rows of the web-API type).</summary>
    Public Class ESWebApiClassRepo
        Inherits ESStdClassRepo

        Public Overloads Function GetOne(ByVal id As Integer) As ESWebApiClassItem
            Dim c As ESStdClassItem = MyBase.GetOne(id)
            Return If(c Is Nothing, Nothing, Copy(c))
        End Function

        Public Overloads Function Save(ByVal item As ESWebApiClassItem) As Boolean
            item.StdType = ESWebApiRepo.WebApiType
            Return MyBase.Save(item)
        End Function

        Public Overloads Function CheckUnique(ByVal superId As Integer, ByVal name As String) As Boolean
            Return MyBase.CheckUnique(superId, ESWebApiRepo.WebApiType, name)
        End Function

        ''' <summary>Every web-API class, parents first.</summary>
        Friend Function GetList() As ESWebApiClass
            Dim lst As New ESWebApiClass
            For Each c As ESStdClassItem In GetAll(ESWebApiRepo.WebApiType)
                lst.Add(Copy(c))
            Next
            Return lst
        End Function

        Private Shared Function Copy(ByVal c As ESStdClassItem) As ESWebApiClassItem
            Return New ESWebApiClassItem With {.Id = c.Id, .Name = c.Name, .SuperId = c.SuperId, .StdType = c.StdType, .FullName = c.FullName, .SuperFullName = c.SuperFullName, .Path = c.Path}
        End Function
    End Class
End Namespace
