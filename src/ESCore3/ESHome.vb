Namespace ESCore3
    ''' <summary>The system settings row (table es_home).</summary>
    Public Class ESHome
        Public DirectSql As Boolean
        Public UseFingerPrint As Boolean
        Public UseSync As Boolean
        Public TencentCloudId As String = ""
        Public TencentCloudKey As String = ""
        Public DesignAllUserIds As String = ""
        Public ErrNumber As Integer
        Public ErrDescription As String = ""

        ''' <summary>
        ''' True when the file may be attached: it exists and is not above sizeLimitKb (0: no limit).
        ''' Else False with ErrNumber 55604 (too large) or 55603 (missing) and the reason.
        ''' </summary>
        Public Function CheckFileLimit(ByVal fileName As String, ByVal usage As String, ByVal sizeLimitKb As String) As Boolean
            ErrNumber = 0 : ErrDescription = ""
            If Not IO.File.Exists(fileName) Then ErrNumber = 55603 : ErrDescription = fileName & " not found" : Return False
            If Val(sizeLimitKb) > 0 AndAlso New IO.FileInfo(fileName).Length > Val(sizeLimitKb) * 1024 Then
                ErrNumber = 55604 : ErrDescription = IO.Path.GetFileName(fileName) & " is larger than " & sizeLimitKb & " KB"
                Return False
            End If
            Return True
        End Function
    End Class
End Namespace
