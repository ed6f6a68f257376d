Namespace ESCore3
    Partial Public Class FieldStore
        ''' <summary>
        ''' The tables of template rtId as user userId works on them (CesControl.GetTabs_new_, which
        ''' nothing calls yet). Declared for the build; the templates area writes it.
        ''' </summary>
        Public Function GetBenchTmpTable(ByRef ext As ESRtTables, ByVal tmpAcl As cUserTmpAcl, ByVal rtId As String, ByVal userId As Integer, ByVal userOption As CESType_UserOption, ByVal tId As Integer, ByVal withAttach As Boolean) As Boolean
            Throw New NotImplementedException()
        End Function
    End Class
End Namespace
