Namespace CLDBCommon
    ''' <summary>A fill standard attached to a template field (list, tree, auto id, ...), with its fill options.</summary>
    Public Class ESRtFldStd
        Public StdId As Integer
        Public StdType As CESEnum_StdType
        Public StdName As String = ""
        Public No As Integer
        Public AutoIdGen As CesEnum_AutoIdGen
        Public NoBindNoId As Boolean
        Public NewIdBindChg As Boolean
        Public TreeSeparateFill As Boolean
        Public MultiSel As Boolean
        Public OpCond As String = ""
        Public BindList As String = ""
        Public FldSign As String = ""
        Public ListFill As String = ""
    End Class
End Namespace
