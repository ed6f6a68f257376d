Namespace CLDBCommon
    ''' <summary>The data tables of a Word template, by name, with look-ups of their fields by id.</summary>
    Public Class ESRtTablesWord
        Inherits ObjectModel.KeyedCollection(Of String, ESRtTableWord)

        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub

        Protected Overrides Function GetKeyForItem(ByVal item As ESRtTableWord) As String
            Return item.Name
        End Function

        Public Function GetFieldByRtfId(ByVal rtfId As Integer) As ESRtFieldWord
            For Each t As ESRtTableWord In Me
                For Each f As ESRtFieldWord In t.Fields.Values
                    If f.Id = rtfId Then Return f
                Next
            Next
            Return Nothing
        End Function

        ''' <summary>The field whose database field is fldId (one field each, same id).</summary>
        Public Function GetFieldByFldId(ByVal fldId As Integer) As ESRtFieldWord
            Return GetFieldByRtfId(fldId)
        End Function

        ''' <summary>The database field (name, types) of template field rtfId.</summary>
        Public Function GetFieldNameByRtfId(ByVal rtfId As Integer) As ESDBFieldWord
            Dim f As ESRtFieldWord = GetFieldByRtfId(rtfId)
            If f Is Nothing Then Return Nothing
            Return New ESDBFieldWord With {.Id = f.Id, .Name = f.Name, .BaseType = f.BaseType, .DataType = f.DataType}
        End Function
    End Class
End Namespace
