Namespace CLDBCommon
    ''' <summary>Reads and saves 2D-barcode models.</summary>
    Public Class ESStd2dBarCodeRepo
        Inherits ESStdRepoBase

        ''' <summary>The model of id, or of name (a name that is no model but a number is read as the id).</summary>
        Public Function GetOne(ByVal id As Integer) As ESStd2dBarCode
            Return LoadDef(Of ESStd2dBarCode)(CESEnum_StdType.E2bBarCode, "", id)
        End Function

        Public Function GetOne(ByVal name As String) As ESStd2dBarCode
            Dim m As ESStd2dBarCode = LoadDef(Of ESStd2dBarCode)(CESEnum_StdType.E2bBarCode, name)
            If m Is Nothing AndAlso IsNumeric(name) Then m = GetOne(CInt(name))
            Return m
        End Function

        ''' <summary>Adds the model when it has no id yet, else updates it.</summary>
        Public Function Save(ByVal obj As ESStd2dBarCode) As Boolean
            Return SaveDef(obj, CESEnum_StdType.E2bBarCode, obj.Id = 0)
        End Function

        ''' <summary>Stores the model as a new one.</summary>
        Public Function SaveAs(ByVal obj As ESStd2dBarCode) As Boolean
            obj.BuiltIn = False : obj.BuiltInId = 0
            Return SaveDef(obj, CESEnum_StdType.E2bBarCode, True)
        End Function

        ''' <summary>True when no model has the name; else False with the name in info.</summary>
        Public Function CheckExists(ByVal name As String, ByRef info As String) As Boolean
            Return IsUnique(New ESStd2dBarCode With {.Name = name}, CESEnum_StdType.E2bBarCode, info)
        End Function

        Public Function CheckUnique(ByVal obj As ESStd2dBarCode, ByRef info As String) As Boolean
            Return IsUnique(obj, CESEnum_StdType.E2bBarCode, info)
        End Function
    End Class
End Namespace
