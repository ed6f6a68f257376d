Namespace CLDBCommon
    ''' <summary>The common part of a standard (list, tree, auto id, dropdown, ...) as the pickers list it.</summary>
    Public Class StdBase
        Public Id As Integer
        Public Name As String = ""
        Public StdType As CESEnum_StdType
        Public ClassId As Integer
        Public DtName As String = ""
        Public CreUid As Integer
        Public OtherCanDesign As Boolean
        Public BuiltInId As Integer
        ''' <summary>The ids of its class from the top down, as ".5.17.".</summary>
        Public Path As String = ""
    End Class
End Namespace
