' Holds the session's shared connection, settings, user and option objects, filled elsewhere and
' read across the program, and checks feature access.
Imports ObtaTor
Imports ESCORE3_x64

Module SessionContext
    Public ConnState As CESTypeConnState
    Public PropSettings As MireVikProp
    Public Esm As FieldStore
    Public User As ESUser
    Public Home As ESHome
    Public UserOption As CESType_UserOption       ' 客服端功能权限
    Public AclRule As CESType_AclRule             ' ACL配置
    Public FeatureItem As String

#Region "是否有权限"
    ''' <summary>
    ''' Below ESFeature.FREE, FeatureItem must appear in the comma-separated featureName list; at or
    ''' above FREE the result is True.
    ''' </summary>
    Public Function HasRequiredFeature() As Boolean
        If ((ConnState.loginInfo.feature < ESFeature.FREE) AndAlso (Not PubFunc.ItemExists(ConnState.loginInfo.featureName, FeatureItem, ","))) Then
            Return False
        End If
        Return True
    End Function
#End Region

End Module
