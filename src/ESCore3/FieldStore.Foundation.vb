Namespace ESCore3
    Partial Public Class FieldStore
        ''' <summary>
        ''' The tables of template rtId with their fields, as user userId works on them
        ''' (CesControl.GetTabs_new_). False with ErrNumber/ErrDescription when they can't be read.
        ''' </summary>
        Public Function GetBenchTmpTable(ByRef ext As ESRtTables, ByVal tmpAcl As cUserTmpAcl, ByVal rtId As String, ByVal userId As Integer, ByVal userOption As CESType_UserOption, ByVal tId As Integer, ByVal withAttach As Boolean) As Boolean
            Dim r As ESRtTableRepo = TabRepo()
            ext = r.GetRtTablesOnRt(rtId)
            Return Done(ext IsNot Nothing, r)
        End Function
    End Class
End Namespace
