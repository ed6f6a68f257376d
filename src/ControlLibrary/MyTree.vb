Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 树控件（TreeView）：结点以 key（Name）查找，AddNode 挂在父 key 之下。
    ''' </summary>
    Public Class MyTree
        Inherits TreeView

        ''' <summary>勾选框被用户勾选或取消</summary>
        Public Event NodeCheckChanged(ByVal node As TreeNode)

        ''' <summary>只有叶结点能被选中和勾选</summary>
        Public Property LeafOnly As Boolean
        ''' <summary>可勾选多个结点；否则勾选一个时取消其他</summary>
        Public Property MultiSelect As Boolean
        ''' <summary>设计器属性：自绘结点（结点颜色已由 AddNode 设在结点上）</summary>
        Public Property NeedDrawNodeCustom As Boolean

        Public Sub New()
            HideSelection = False
        End Sub

        ''' <summary>加一个结点；父 key 为空或找不到时加在根上；index 为 -1 时加在末尾</summary>
        Public Overloads Function AddNode(ByVal key As String, ByVal text As String, Optional ByVal parentKey As String = "",
                                          Optional ByVal imageKey As String = "", Optional ByVal selectedImageKey As String = "",
                                          Optional ByVal expand As Boolean = False, Optional ByVal bold As Boolean = False,
                                          Optional ByVal checked As Boolean = False, Optional ByVal foreColor As Color = Nothing,
                                          Optional ByVal index As Integer = -1) As TreeNode
            Dim n As New TreeNode(text)
            n.Name = key
            If imageKey <> "" Then n.ImageKey = imageKey
            If selectedImageKey <> "" Then n.SelectedImageKey = selectedImageKey Else If imageKey <> "" Then n.SelectedImageKey = imageKey
            If Not foreColor.IsEmpty Then n.ForeColor = foreColor
            If bold Then n.NodeFont = New Font(Font, FontStyle.Bold)
            n.Checked = checked
            Dim p As TreeNode = If(String.IsNullOrEmpty(parentKey), Nothing, GetNode(parentKey))
            Dim coll As TreeNodeCollection = If(p Is Nothing, Nodes, p.Nodes)
            If index >= 0 AndAlso index <= coll.Count Then coll.Insert(index, n) Else coll.Add(n)
            If expand Then n.Expand()
            Return n
        End Function

        ''' <summary>加一个结点（不带颜色）</summary>
        Public Overloads Function AddNode(ByVal key As String, ByVal text As String, ByVal parentKey As String, ByVal imageKey As String,
                                          ByVal selectedImageKey As String, ByVal expand As Boolean, ByVal bold As Boolean,
                                          ByVal checked As Boolean, ByVal index As Integer) As TreeNode
            Return AddNode(key, text, parentKey, imageKey, selectedImageKey, expand, bold, checked, Color.Empty, index)
        End Function

        ''' <summary>按 key 找结点（全树），没有时 Nothing</summary>
        Public Function GetNode(ByVal key As String) As TreeNode
            If String.IsNullOrEmpty(key) Then Return Nothing
            Dim found() As TreeNode = Nodes.Find(key, True)
            Return If(found.Length > 0, found(0), Nothing)
        End Function

        ''' <summary>结点的 key；不给结点时取当前结点，没有时空串</summary>
        Public Function GetKeyByNode(Optional ByVal node As TreeNode = Nothing) As String
            If node Is Nothing Then node = SelectedNode
            Return If(node Is Nothing, "", node.Name)
        End Function

        ''' <summary>按 key 删除结点</summary>
        Public Sub Remove(ByVal key As String)
            Dim n As TreeNode = GetNode(key)
            If n IsNot Nothing Then n.Remove()
        End Sub

        ''' <summary>清除全部结点；先取消选中（Mono 清除时会把选中移到旧结点上并发出 AfterSelect）</summary>
        Public Sub Clear()
            SelectedNode = Nothing
            Nodes.Clear()
        End Sub

        ''' <summary>当前（选中的）结点</summary>
        Public Property CurrentNode As TreeNode
            Get
                Return SelectedNode
            End Get
            Set(ByVal value As TreeNode)
                SelectedNode = value
            End Set
        End Property

        ''' <summary>第一个勾选的结点；不显示勾选框时为当前结点</summary>
        Public ReadOnly Property CheckedNode As TreeNode
            Get
                If Not CheckBoxes Then Return SelectedNode
                Dim l As List(Of TreeNode) = CheckedList()
                Return If(l.Count > 0, l(0), Nothing)
            End Get
        End Property

        ''' <summary>全部勾选的结点（树的顺序），没有时 Nothing</summary>
        Public ReadOnly Property CheckedNodes As TreeNode()
            Get
                Dim l As List(Of TreeNode) = CheckedList()
                Return If(l.Count > 0, l.ToArray(), Nothing)
            End Get
        End Property

        Private Function CheckedList() As List(Of TreeNode)
            Dim l As New List(Of TreeNode)
            Collect(Nodes, l)
            Return l
        End Function

        Private Shared Sub Collect(ByVal nodes As TreeNodeCollection, ByVal l As List(Of TreeNode))
            For Each n As TreeNode In nodes
                If n.Checked Then l.Add(n)
                Collect(n.Nodes, l)
            Next
        End Sub

        ''' <summary>把结点的全部下级设为同一勾选状态</summary>
        Public Sub CheckedAllChildNodes(ByVal node As TreeNode, ByVal checked As Boolean)
            For Each c As TreeNode In node.Nodes
                c.Checked = checked
                CheckedAllChildNodes(c, checked)
            Next
        End Sub

        Protected Overrides Sub OnBeforeSelect(ByVal e As TreeViewCancelEventArgs)
            If LeafOnly AndAlso e.Node IsNot Nothing AndAlso e.Node.Nodes.Count > 0 AndAlso e.Action <> TreeViewAction.Unknown Then e.Cancel = True
            MyBase.OnBeforeSelect(e)
        End Sub

        Protected Overrides Sub OnBeforeCheck(ByVal e As TreeViewCancelEventArgs)
            If LeafOnly AndAlso e.Node.Nodes.Count > 0 AndAlso e.Action <> TreeViewAction.Unknown Then e.Cancel = True
            MyBase.OnBeforeCheck(e)
        End Sub

        Protected Overrides Sub OnAfterCheck(ByVal e As TreeViewEventArgs)
            MyBase.OnAfterCheck(e)
            If e.Action = TreeViewAction.Unknown Then Exit Sub
            If Not MultiSelect AndAlso e.Node.Checked Then
                For Each n As TreeNode In CheckedList()
                    If n IsNot e.Node Then n.Checked = False
                Next
            End If
            RaiseEvent NodeCheckChanged(e.Node)
        End Sub
    End Class
End Namespace
