Namespace ESBaseDef
    ''' <summary>Modules of the client; frmPub_SelectTree imports the name only.</summary>
    Public Enum CESEnum_ModuleId
        None = 0
    End Enum
End Namespace
