Namespace CLDBCommon
    ''' <summary>
    ''' An auto-id: the parts its numbers are made of (one sequence part at most), when freed
    ''' numbers are used again or the sequence restarts, and the last sample it gave.
    ''' </summary>
    Public Class ESStdAutoId
        Inherits ESStdDef
        Public Reuse As CESEnum_IdReuse
        Public Pattern As String = ""
        Public Sample As String = ""
        Public Parts As New List(Of CESType_IdPart)
        <Xml.Serialization.XmlIgnore> Public IdRecs As List(Of CESType_IdRec)

        <Xml.Serialization.XmlIgnore> Public Property OtherCanUpd As Boolean
            Get
                Return OtherCanDesign
            End Get
            Set(ByVal value As Boolean)
                OtherCanDesign = value
            End Set
        End Property

        Public ReadOnly Property PartNum As Integer
            Get
                Return Parts.Count
            End Get
        End Property

        Public Sub ClearParts()
            Parts.Clear()
        End Sub

        Public Function AddPart(ByVal part As CESType_IdPart) As Boolean
            Parts.Add(part)
            Return True
        End Function

        ''' <summary>True when there are parts and exactly one sequence part of 1 to 18 digits; else False with the reason in ErrDescription.</summary>
        Public Function CheckValid() As Boolean
            ErrNumber = 0 : ErrDescription = ""
            Dim nums As List(Of CESType_IdPart) = Parts.FindAll(Function(p) p.PartType = CESEnum_IdPartType.NumLen)
            If Parts.Count = 0 Then
                ErrNumber = 53641 : ErrDescription = "no parts"
            ElseIf nums.Count <> 1 Then
                ErrNumber = 53642 : ErrDescription = "one sequence part is needed"
            ElseIf nums(0).NumLen < 1 OrElse nums(0).NumLen > 18 Then
                ErrNumber = 53643 : ErrDescription = "the sequence length must be 1 to 18"
            End If
            Return ErrNumber = 0
        End Function
    End Class
End Namespace
