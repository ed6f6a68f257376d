Namespace ESCore3
    ''' <summary>The licence level a feature needs (loginInfo.feature &gt;= the value).</summary>
    Public Enum FeatureID
        fidBarCode2dDesign = 2
        fidElectronicSign = 5
        fidCtr = 7
    End Enum
End Namespace
