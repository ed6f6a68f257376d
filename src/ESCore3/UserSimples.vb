Namespace ESCore3
    ''' <summary>Picked users (or roles) keyed by id as text, in the order they were added.</summary>
    Public Class UserSimples
        Private ReadOnly mKeys As New List(Of String)
        Private ReadOnly mItems As New Dictionary(Of String, UserSimple)

        ''' <summary>Adds item under key; the last argument of the host's signature is not used.</summary>
        Public Sub Add(ByVal key As Object, ByVal item As UserSimple, Optional ByVal before As Integer = 0)
            mKeys.Add(CStr(key))
            mItems.Add(CStr(key), item)
        End Sub

        Public Function ContainsKey(ByVal key As Object) As Boolean
            Return mItems.ContainsKey(CStr(key))
        End Function

        Public Sub Remove(ByVal key As Object)
            mKeys.Remove(CStr(key))
            mItems.Remove(CStr(key))
        End Sub

        Public Sub Clear()
            mKeys.Clear()
            mItems.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mKeys.Count
            End Get
        End Property

        ''' <summary>By key (id as text) or, for an Integer, by position.</summary>
        Default Public ReadOnly Property Item(ByVal key As Object) As UserSimple
            Get
                If TypeOf key Is Integer Then Return mItems(mKeys(CInt(key)))
                Return mItems(CStr(key))
            End Get
        End Property

        ''' <summary>The ids, comma-separated.</summary>
        Public ReadOnly Property UserIds As String
            Get
                Return String.Join(",", mKeys)
            End Get
        End Property

        ''' <summary>The names, comma-separated.</summary>
        Public ReadOnly Property UserNames As String
            Get
                Return String.Join(",", mKeys.Select(Function(k) mItems(k).Name))
            End Get
        End Property

        ''' <summary>Name of the item with id key ("" when missing); authBy (role or user) is not needed.</summary>
        Public Function GetName(ByVal key As Object, Optional ByVal authBy As Integer = 0) As String
            Return If(mItems.ContainsKey(CStr(key)), mItems(CStr(key)).Name, "")
        End Function
    End Class
End Namespace
