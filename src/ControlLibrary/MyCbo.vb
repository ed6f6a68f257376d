Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 下拉框：项为 CboItem（文字 Text、数据 Item），ItemData 取或设所选项的数据。
    ''' </summary>
    Public Class MyCbo
        Inherits MetroFramework.Controls.MetroComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDown
        End Sub

        ''' <summary>加一项；noRepeat 时已有同一数据的项不再加</summary>
        Public Sub AddItem(ByVal data As Object, ByVal text As String, Optional ByVal noRepeat As Boolean = False)
            If noRepeat AndAlso IndexOfData(data) >= 0 Then Exit Sub
            ' Callers that give only the text pass it first with an empty second argument; it then shows as is.
            Items.Add(New CboItem(If(String.IsNullOrEmpty(text), CStr(data), text), data))
        End Sub

        ''' <summary>从二维数组加项：(0, i) 为数据，(1, i) 为文字</summary>
        Public Sub AddRange(ByVal items(,) As String)
            For i As Integer = items.GetLowerBound(1) To items.GetUpperBound(1)
                Me.Items.Add(New CboItem(items(1, i), items(0, i)))
            Next
        End Sub

        ''' <summary>换成给定的数据与文字，再选中数据为 selected 的项</summary>
        Public Sub SetItems(ByVal datas() As String, ByVal texts() As String, Optional ByVal selected As Object = Nothing)
            Clear()
            For i As Integer = 0 To datas.Length - 1
                Items.Add(New CboItem(texts(i), datas(i)))
            Next
            If selected IsNot Nothing Then ItemData = selected
        End Sub

        ''' <summary>清除全部项</summary>
        Public Sub Clear()
            If DataSource IsNot Nothing Then DataSource = Nothing
            Items.Clear()
        End Sub

        ''' <summary>删除第 index 项</summary>
        Public Sub RemoveIndex(ByVal index As Integer)
            If index >= 0 AndAlso index < Items.Count Then Items.RemoveAt(index)
        End Sub

        Private Shared Function DataOf(ByVal o As Object) As Object
            Dim it As CboItem = TryCast(o, CboItem)
            Return If(it Is Nothing, o, it.Item)
        End Function

        Private Function IndexOfData(ByVal data As Object) As Integer
            Dim s As String = If(data Is Nothing, "", CStr(data))
            For i As Integer = 0 To Items.Count - 1
                If CStr(DataOf(Items(i)) & "") = s Then Return i
            Next
            Return -1
        End Function

        ''' <summary>所选项的数据；设为某数据时选中该项（没有时不选）</summary>
        Public Property ItemData As Object
            Get
                If SelectedIndex < 0 Then Return Nothing
                Return DataOf(Items(SelectedIndex))
            End Get
            Set(ByVal value As Object)
                SelectedIndex = If(value Is Nothing, -1, IndexOfData(value))
            End Set
        End Property
    End Class
End Namespace
