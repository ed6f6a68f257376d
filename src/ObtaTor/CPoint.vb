' Holds a point's screen position and look, and answers whether a click lands near it and draws it
' as a small square on a Graphics surface. Coordinates start at -1, and -1 also means "leave
' unchanged" in SetPoint. CheckOnArea, SetPoint and Draw trap runtime errors with On Error and
' store the number and description in fields that ErrNumber and ErrDescription expose, rather than
' letting them propagate. Style picks between a bordered coloured square and a plain black one.
Option Compare Text

Namespace ObtaTor
Public Class CPoint
    Private X1 As Single = -1
    Private Y1 As Single = -1
    Private FillColor1 As Color = Color.White
    Private BorderColor1 As Color = Color.Black
    Private Key1 As String
    Private Checked1 As Boolean
    Private Visible1 As Boolean
    Private Style0 As Integer
    Private ErrNum As Integer
    Private ErrDesc As String
    Public Function CheckOnArea(x As Single, y As Single) As Boolean
        On Error GoTo ErrExit
        ' d is the half-width of the hit box, and the comparisons are strict, so for a point at X1
        ' = 100 only clicks with x between 95 and 105, both excluded, match; the same holds for y.
        Dim d As Integer = 5
        CheckOnArea = False
        If (X1 < x + d And X1 > x - d And Y1 < y + d And Y1 > y - d) Then
            CheckOnArea = True
        End If
LoopExit:
        Exit Function
ErrExit:
        ' The error is kept for later reading, and nothing clears these fields on success, so they
        ' hold the most recent failure.
        ErrNum = Err.Number : ErrDesc = Err.Description
        Resume LoopExit
    End Function
    Public Sub SetPoint(Optional x As Single = -1, Optional y As Single = -1)
        On Error GoTo ErrExit
        ' Because -1 marks an omitted argument, SetPoint cannot place a coordinate at exactly -1;
        ' the X and Y properties can.
        If x <> -1 Then
            X1 = x
        End If
        If y <> -1 Then
            Y1 = y
        End If
LoopExit:
        Exit Sub
ErrExit:
        ErrNum = Err.Number : ErrDesc = Err.Description
        Resume LoopExit
    End Sub
    Public Sub Draw(g As Graphics)
        On Error GoTo ErrExit
        ' Style 0, the default, draws a 5-pixel outline starting at X1 - 3 with a 4-pixel fill
        ' starting at X1 - 2 in the given colours. Any other value draws a solid black 5 by 5
        ' square centred on the point and ignores both colours.
        If Style0 = 0 Then
            Dim borderPen As New Pen(BorderColor1)
            Dim fillBrush As New SolidBrush(FillColor1)
            g.DrawRectangle(borderPen, X1 - 3, Y1 - 3, 5, 5)
            g.FillRectangle(fillBrush, X1 - 2, Y1 - 2, 4, 4)
            borderPen.Dispose()
            fillBrush.Dispose()
        Else
            Dim markerBrush As New SolidBrush(Color.Black)
            g.FillRectangle(markerBrush, X1 - 2.5F, Y1 - 2.5F, 5, 5)
            markerBrush.Dispose()
        End If
LoopExit:
        Exit Sub
ErrExit:
        ErrNum = Err.Number : ErrDesc = Err.Description
        Resume LoopExit
    End Sub
    ''' <summary>
    ''' Write-only, so callers can choose the drawing style but cannot read it back.
    ''' </summary>
    Public WriteOnly Property Style() As Integer
        Set(value As Integer)
            Style0 = value
        End Set
    End Property
    Public Property Visible() As Boolean
        Get
            Return Visible1
        End Get
        Set(value As Boolean)
            Visible1 = value
        End Set
    End Property
    Public Property Checked() As Boolean
        Get
            Return Checked1
        End Get
        Set(value As Boolean)
            Checked1 = value
        End Set
    End Property
    Public Property Key() As String
        Get
            Return Key1
        End Get
        Set(value As String)
            Key1 = value
        End Set
    End Property
    Public Property BorderColor() As Color
        Get
            Return BorderColor1
        End Get
        Set(value As Color)
            BorderColor1 = value
        End Set
    End Property
    Public Property FillColor() As Color
        Get
            Return FillColor1
        End Get
        Set(value As Color)
            FillColor1 = value
        End Set
    End Property
    Public Property Y() As Single
        Get
            Return Y1
        End Get
        Set(value As Single)
            Y1 = value
        End Set
    End Property
    Public Property X() As Single
        Get
            Return X1
        End Get
        Set(value As Single)
            X1 = value
        End Set
    End Property
    Public ReadOnly Property ErrNumber() As Integer
        Get
            Return ErrNum
        End Get
    End Property
    Public ReadOnly Property ErrDescription() As String
        Get
            Return ErrDesc
        End Get
    End Property
End Class
End Namespace
