Imports System.Globalization

Namespace CLDBCommon
    ''' <summary>Number format of the stored drawings: the invariant one, so "12.5" reads the same everywhere.</summary>
    Public Class DftFormat
        Implements IFormatProvider

        Public Function GetFormat(ByVal formatType As Type) As Object Implements IFormatProvider.GetFormat
            Return CultureInfo.InvariantCulture.GetFormat(formatType)
        End Function
    End Class
End Namespace
