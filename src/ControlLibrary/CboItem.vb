Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 下拉项：显示文字 Text 与数据 Item（只给文字时数据即文字）。
    ''' </summary>
    Public Class CboItem
        ''' <summary>显示文字</summary>
        Public Property Text As String
        ''' <summary>数据</summary>
        Public Property Item As Object

        Public Sub New(ByVal text As String, Optional ByVal item As Object = Nothing)
            Me.Text = text
            Me.Item = If(item Is Nothing, CObj(text), item)
        End Sub

        Public Overrides Function ToString() As String
            Return Text
        End Function

        ''' <summary>由 CboItem、二元数组或任意对象得到下拉项</summary>
        Friend Shared Function FromObject(ByVal o As Object) As CboItem
            If TypeOf o Is CboItem Then Return o
            If TypeOf o Is Array AndAlso CType(o, Array).Length >= 2 Then
                Dim a As Array = o
                Return New CboItem(CStr(a.GetValue(a.GetLowerBound(0) + 1) & ""), a.GetValue(a.GetLowerBound(0)))
            End If
            Return New CboItem(CStr(o & ""), o)
        End Function
    End Class
End Namespace
