Namespace ObtaTor
    ''' <summary>
    ''' An error record (ICesError): ErrorControl.AssignErr fills it with SetError from a message
    ''' number, its parameter and the source.
    ''' </summary>
    Public Class CesError
        Implements ICesError
        Private _number As Integer
        Private _description As String = ""
        Private _source As String = ""

        ''' <summary>Records the error; the description is message errNumber with errPara put in its "@".</summary>
        Public Sub SetError(ByVal errNumber As Integer, ByVal errPara As String, ByVal errSource As String)
            _number = errNumber
            _source = errSource
            _description = If(errNumber = 0, "", ErrorControl.ErrMsg(errNumber, errPara))
        End Sub

        Public ReadOnly Property ErrNumber As Integer Implements ICesError.ErrNumber
            Get
                Return _number
            End Get
        End Property
        Public ReadOnly Property ErrDescription As String Implements ICesError.ErrDescription
            Get
                Return _description
            End Get
        End Property
        Public ReadOnly Property Source As String Implements ICesError.Source
            Get
                Return _source
            End Get
        End Property
        Public ReadOnly Property ErrType As Integer Implements ICesError.ErrType
            Get
                Return 0
            End Get
        End Property
        Public ReadOnly Property ErrLocation As String Implements ICesError.ErrLocation
            Get
                Return ""
            End Get
        End Property
        Public ReadOnly Property ErrMethodName As String Implements ICesError.ErrMethodName
            Get
                Return ""
            End Get
        End Property
        Public Overrides Function ToString() As String Implements ICesError.ToString
            Return If(_number = 0, "", _number & ": " & _description)
        End Function
        Public Function IsOk() As Boolean Implements ICesError.IsOk
            Return _number = 0
        End Function
        Public Function HasError() As Boolean Implements ICesError.HasError
            Return _number <> 0
        End Function
    End Class
End Namespace
