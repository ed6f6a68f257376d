Namespace CLDBCommon
    ''' <summary>One value written into a Word document, with what is needed to format it.</summary>
    Public Class WordData
        Public Val As Object
        Public BaseType As CESEnum_BaseType
        Public TimeFmt As CESEnum_TimeFmt
        Public DataFormat As String = ""
    End Class
End Namespace
