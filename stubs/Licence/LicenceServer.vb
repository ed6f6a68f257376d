' Stand-in for the licence server, which cannot be had here. It always refuses: the level it
' grants is 0 (no licence) with no licensed items, whatever it is asked.
Namespace Licence
    Public Class LicenceServer
        ''' <summary>Asks for the licence of a sign-in. Returns the granted level; featureName gets the licensed items.</summary>
        Public Shared Function RequestFeature(ByVal server As String, ByVal db As String, ByVal userName As String, ByRef featureName As String) As Integer
            featureName = ""
            Return 0
        End Function
    End Class
End Namespace
