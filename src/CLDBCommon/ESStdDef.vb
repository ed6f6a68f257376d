Namespace CLDBCommon
    ''' <summary>
    ''' What every standard definition has: its row in es_std (id, name, class, who may design it)
    ''' and the last error of a check. The rest of a definition is kept as XML in es_std.spec.
    ''' </summary>
    Public MustInherit Class ESStdDef
        Public Id As Integer
        Public Name As String = ""
        Public ClassId As Integer
        Public OtherCanDesign As Boolean
        Public CreUid As Integer
        Public CreUName As String = ""
        Public UpdUid As Integer
        Public UpdUName As String = ""
        Public UpdTime As Date
        <Xml.Serialization.XmlIgnore> Public ErrNumber As Integer
        <Xml.Serialization.XmlIgnore> Public ErrDescription As String = ""
        <Xml.Serialization.XmlIgnore> Public ErrSource As String = ""
    End Class
End Namespace
