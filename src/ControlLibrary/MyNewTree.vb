Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 带搜索框的树：上方 txtSearchNode 输入文字、回车找下一个含该文字的结点，下方 MyTree1。
    ''' </summary>
    Public Class MyNewTree
        Inherits UserControl

        Public Event AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs)
        Public Event NodeMouseDoubleClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs)
        Public Event NodeCheckChanged(ByVal node As TreeNode)

        ''' <summary>树</summary>
        Public WithEvents MyTree1 As New MyTree()
        ''' <summary>搜索框</summary>
        Public WithEvents txtSearchNode As New TextBox()

        ''' <summary>设计器属性（新建树）</summary>
        Public Property CreateNewTree As Boolean

        Public Sub New()
            MyTree1.Dock = DockStyle.Fill
            txtSearchNode.Dock = DockStyle.Top
            Controls.Add(MyTree1)
            Controls.Add(txtSearchNode)
        End Sub

#Region "委托给 MyTree1"
        Public Function AddNode(ByVal key As String, ByVal text As String, Optional ByVal parentKey As String = "",
                                Optional ByVal imageKey As String = "", Optional ByVal selectedImageKey As String = "",
                                Optional ByVal expand As Boolean = False, Optional ByVal bold As Boolean = False,
                                Optional ByVal checked As Boolean = False, Optional ByVal foreColor As Color = Nothing,
                                Optional ByVal index As Integer = -1) As TreeNode
            Return MyTree1.AddNode(key, text, parentKey, imageKey, selectedImageKey, expand, bold, checked, foreColor, index)
        End Function

        Public Function AddNode(ByVal key As String, ByVal text As String, ByVal parentKey As String, ByVal imageKey As String,
                                ByVal selectedImageKey As String, ByVal expand As Boolean, ByVal bold As Boolean,
                                ByVal checked As Boolean, ByVal index As Integer) As TreeNode
            Return MyTree1.AddNode(key, text, parentKey, imageKey, selectedImageKey, expand, bold, checked, index)
        End Function

        Public Function GetNode(ByVal key As String) As TreeNode
            Return MyTree1.GetNode(key)
        End Function

        Public Sub Remove(ByVal key As String)
            MyTree1.Remove(key)
        End Sub

        Public Sub Clear()
            MyTree1.Clear()
        End Sub

        Public ReadOnly Property Nodes As TreeNodeCollection
            Get
                Return MyTree1.Nodes
            End Get
        End Property

        Public Property SelectedNode As TreeNode
            Get
                Return MyTree1.SelectedNode
            End Get
            Set(ByVal value As TreeNode)
                MyTree1.SelectedNode = value
            End Set
        End Property

        Public Property CurrentNode As TreeNode
            Get
                Return MyTree1.SelectedNode
            End Get
            Set(ByVal value As TreeNode)
                MyTree1.SelectedNode = value
            End Set
        End Property

        Public ReadOnly Property CheckedNode As TreeNode
            Get
                Return MyTree1.CheckedNode
            End Get
        End Property

        Public ReadOnly Property CheckedNodes As TreeNode()
            Get
                Return MyTree1.CheckedNodes
            End Get
        End Property

        Public Property CheckBoxes As Boolean
            Get
                Return MyTree1.CheckBoxes
            End Get
            Set(ByVal value As Boolean)
                MyTree1.CheckBoxes = value
            End Set
        End Property

        Public Property MultiSelect As Boolean
            Get
                Return MyTree1.MultiSelect
            End Get
            Set(ByVal value As Boolean)
                MyTree1.MultiSelect = value
            End Set
        End Property

        ''' <summary>树的图片列表</summary>
        Public Property ImgTreeList As ImageList
            Get
                Return MyTree1.ImageList
            End Get
            Set(ByVal value As ImageList)
                MyTree1.ImageList = value
            End Set
        End Property

        ''' <summary>树有边框</summary>
        Public Property HasBorder As Boolean
            Get
                Return MyTree1.BorderStyle <> BorderStyle.None
            End Get
            Set(ByVal value As Boolean)
                MyTree1.BorderStyle = If(value, BorderStyle.FixedSingle, BorderStyle.None)
            End Set
        End Property

        Public Property Scrollable As Boolean
            Get
                Return MyTree1.Scrollable
            End Get
            Set(ByVal value As Boolean)
                MyTree1.Scrollable = value
            End Set
        End Property

        Public Overrides Property ContextMenuStrip As ContextMenuStrip
            Get
                Return MyTree1.ContextMenuStrip
            End Get
            Set(ByVal value As ContextMenuStrip)
                MyTree1.ContextMenuStrip = value
            End Set
        End Property
#End Region

        Private Sub MyTree1_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles MyTree1.AfterSelect
            RaiseEvent AfterSelect(Me, e)
        End Sub

        Private Sub MyTree1_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles MyTree1.NodeMouseDoubleClick
            RaiseEvent NodeMouseDoubleClick(Me, e)
        End Sub

        Private Sub MyTree1_NodeCheckChanged(ByVal node As TreeNode) Handles MyTree1.NodeCheckChanged
            RaiseEvent NodeCheckChanged(node)
        End Sub

        Private Sub MyTree1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles MyTree1.DoubleClick
            OnDoubleClick(e)
        End Sub

        Private Sub MyTree1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyTree1.MouseUp
            OnMouseUp(e)
        End Sub

        Private Sub txtSearchNode_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtSearchNode.KeyDown
            If e.KeyCode <> Keys.Enter OrElse txtSearchNode.Text = "" Then Exit Sub
            e.SuppressKeyPress = True
            Dim all As New List(Of TreeNode)
            Flatten(MyTree1.Nodes, all)
            Dim start As Integer = all.IndexOf(MyTree1.SelectedNode) + 1
            For i As Integer = 0 To all.Count - 1
                Dim n As TreeNode = all((start + i) Mod all.Count)
                If n.Text.IndexOf(txtSearchNode.Text, StringComparison.OrdinalIgnoreCase) >= 0 Then
                    MyTree1.SelectedNode = n
                    n.EnsureVisible()
                    Exit Sub
                End If
            Next
        End Sub

        Private Shared Sub Flatten(ByVal nodes As TreeNodeCollection, ByVal l As List(Of TreeNode))
            For Each n As TreeNode In nodes
                l.Add(n)
                Flatten(n.Nodes, l)
            Next
        End Sub
    End Class
End Namespace
