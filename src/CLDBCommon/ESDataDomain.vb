Namespace CLDBCommon
    ''' <summary>A data type a field can take: its name, base type, database type and length.</summary>
    Public Class ESDataDomain
        Public Id As Integer
        Public Name As String = ""
        Public BaseType As CESEnum_BaseType
        Public InnerType As String = ""
        Public DataLen As Integer
        Public IsIdentity As Boolean
        Public Is2dBarcode As Boolean
        Public IsSignature As Boolean
        Public IsOCR As Boolean
        Public IsUrl As Boolean
        Public LocType As CESEnum_LocType
        Public MatchPattern As String = ""

        ''' <summary>How a value of this type shows as a time: from InnerType (date, time, datetime).</summary>
        Public ReadOnly Property TimeFmt As CESEnum_TimeFmt
            Get
                Select Case InnerType
                    Case "date" : Return CESEnum_TimeFmt.PureDate
                    Case "time" : Return CESEnum_TimeFmt.PureTime
                    Case "datetime" : Return CESEnum_TimeFmt.DateTime
                    Case Else : Return CESEnum_TimeFmt.DateOrTime
                End Select
            End Get
        End Property
    End Class
End Namespace
