' Stand-in for the ID-card reader device, which cannot be had here. Instead of the card in the
' reader it reads the text file idcard.txt in the given folder ("name=value" lines, e.g. Name, Sex,
' IdNo, Address) and hands the values back; without that file no card is read.
Namespace ESIDCardReader
    Public Class IdCardReaderForm
        Public Function showAndReturn(ByVal path As String, ByRef info As Collections.Hashtable) As Boolean
            Dim f As String = IO.Path.Combine(If(path, ""), "idcard.txt")
            If Not IO.File.Exists(f) Then Return False
            info = New Collections.Hashtable
            For Each line As String In IO.File.ReadAllLines(f)
                If line.Contains("=") Then info(line.Substring(0, line.IndexOf("="c))) = line.Substring(line.IndexOf("="c) + 1)
            Next
            Return True
        End Function
    End Class
End Namespace
