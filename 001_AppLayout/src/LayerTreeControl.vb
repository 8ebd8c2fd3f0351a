' Shows the catalog's graphs in a tree. Each hotkey gets a red root node, named by its layer's
' title plus the hotkey text, and each Normal layer gets a plain root node. Under each node sit
' children for the graphs that its GradientShape elements link to through EndPort, and expanding a
' node adds the next level in advance. Selecting by code or by click resets every background,
' highlights the chosen node and raises NodeSelected with its graph. RebuildTree refills the tree
' and reselects the old node by its text path.
Option Strict On
Public Class LayerTreeControl

    Private _currentNode As System.Windows.Forms.TreeNode
    Shared Property SharedDocument As AppSettings
    Property Catalog As SettingsStore
    ''' <summary>
    ''' Filled by RebuildTree with only the hotkey root nodes, each mapped to its ShortcutLabel.
    ''' </summary>
    Property NodeEntries As System.Collections.Generic.Dictionary(Of System.Windows.Forms.TreeNode, ShortcutLabel)

    Delegate Sub NodeSelectedHandler(ByVal ts As NodeGraph)
    Event NodeSelected As NodeSelectedHandler
    Property SelectedNode As System.Windows.Forms.TreeNode
        Get
            Return LayerTree.SelectedNode
        End Get
        Set(value As System.Windows.Forms.TreeNode)
            LayerTree.SelectedNode = value
        End Set
    End Property
    Property SelectedItem As NodeGraph
        Get
            If LayerTree IsNot Nothing AndAlso LayerTree.SelectedNode IsNot Nothing Then
                Return CType(LayerTree.SelectedNode.Tag, NodeGraph)
            End If
            Return Nothing
        End Get
        Set(value As NodeGraph)
            ' Selects the first node in depth-first order whose Tag is the graph, or clears the
            ' selection if there is none.
            LayerTree.SelectedNode = FindNode(value, LayerTree.Nodes)
        End Set
    End Property

    ''' <summary>
    ''' With a label, a matching node must also contain the label's DisplayText in its text, as
    ''' hotkey nodes do. With Nothing, the graph's first node is taken.
    ''' </summary>
    Sub SelectItem(ByVal register As NodeGraph, ByVal viewing As ShortcutLabel)
        Dim tn As System.Windows.Forms.TreeNode = FindNode(register, LayerTree.Nodes, viewing)
        LayerTree.SelectedNode = tn
    End Sub

    ''' <summary>
    ''' Checks viewing only in the given collection. Deeper levels go through the overload without a
    ''' label, which matches on Tag alone.
    ''' </summary>
    Private Function FindNode(ByVal value As NodeGraph, ByVal viewing As ShortcutLabel, ByVal nodes As System.Windows.Forms.TreeNodeCollection) As System.Windows.Forms.TreeNode
        For Each parentNode As System.Windows.Forms.TreeNode In nodes

            If parentNode.Tag Is value And CBool(viewing.LayerKey) Then
                Return parentNode
            ElseIf parentNode.Nodes.Count > 0 Then
                Dim layerNode As System.Windows.Forms.TreeNode = FindNode(value, parentNode.Nodes)
                If layerNode IsNot Nothing Then Return layerNode
            End If
        Next
        Return Nothing
    End Function
    Private Function FindNode(ByVal value As NodeGraph, ByVal nodes As System.Windows.Forms.TreeNodeCollection) As System.Windows.Forms.TreeNode
        Return FindNode(value, nodes, Nothing)
    End Function
    ''' <summary>
    ''' Preorder search. A node with the right Tag but the wrong text is passed over while its
    ''' children are still searched, and the first match in tree order wins.
    ''' </summary>
    Private Function FindNode(ByVal value As NodeGraph, ByVal nodes As System.Windows.Forms.TreeNodeCollection, ByVal viewing As ShortcutLabel) As System.Windows.Forms.TreeNode
        For Each parentNode As System.Windows.Forms.TreeNode In nodes
            If parentNode.Tag Is value Then
                If viewing Is Nothing Then Return parentNode
                If parentNode.Text.Contains(viewing.DisplayText) Then Return parentNode
            End If
            If parentNode.Nodes.Count > 0 Then
                Dim layerNode As System.Windows.Forms.TreeNode = FindNode(value, parentNode.Nodes, viewing)
                If layerNode IsNot Nothing Then Return layerNode
            End If
        Next
        Return Nothing
    End Function

    Sub RebuildTree()
        If NodeEntries Is Nothing Then NodeEntries = New System.Collections.Generic.Dictionary(Of System.Windows.Forms.TreeNode, ShortcutLabel)
        ' Keeps the FullPath text because clearing the nodes below discards the node objects
        ' themselves.
        Dim selectedPath As String = ""
        If LayerTree.SelectedNode IsNot Nothing Then
            selectedPath = LayerTree.SelectedNode.FullPath
        End If
        LayerTree.Nodes.Clear()
        NodeEntries.Clear()
        Dim addedNode As System.Windows.Forms.TreeNode
        For Each s In Catalog.Hotkeys.Values
            addedNode = AddLayerNode(LayerTree.Nodes, _
                                           (Catalog.Layers(s.LayerKey)), _
                                           "(" & s.DisplayText & ")")
            AddLinkedNodes(addedNode, Catalog.Layers(s.LayerKey))
            NodeEntries.Add(addedNode, s)
        Next
        ' A Normal layer that already has a hotkey node at the root is skipped, since
        ' AddLayerNode matches siblings by Tag.
        For Each l In Catalog.Layers.Values
            If l.Mode = NodeGraph.NodeMode.Normal Then
                addedNode = AddLayerNode(LayerTree.Nodes, l, "")
                If addedNode IsNot Nothing Then AddLinkedNodes(addedNode, l)
            End If
        Next
        ' Right after a rebuild only root nodes and their linked children exist. A selection
        ' deeper than that cannot be found and ends up cleared.
        If selectedPath <> "" Then
            SelectNodeByPath(selectedPath)
        End If
        addedNode = Nothing
    End Sub
    Private Function AddLayerNode(ByVal node As System.Windows.Forms.TreeNodeCollection, ByVal value As NodeGraph, ByVal vs As String) As System.Windows.Forms.TreeNode
        ' Only a plain node is skipped for a sibling of the same graph, so each hotkey of a
        ' graph gets a node of its own.
        For Each ownNode As System.Windows.Forms.TreeNode In node
            If ownNode.Tag Is value AndAlso vs = "" Then Return Nothing
        Next
        ' The text is the title plus the bracketed hotkey: a title Main with label text F1 gives
        ' Main(F1), which SelectItem then matches by Contains.
        Dim layerNode = node.Add(value.Title & vs)
        layerNode.Tag = value
        If vs <> "" Then
            layerNode.ForeColor = Color.Red
            layerNode.ImageKey = vs
        End If
        Return layerNode
    End Function
    Private Sub AddLinkedNodes(ByVal node As System.Windows.Forms.TreeNode, ByVal value As NodeGraph)
        ' Two elements ending at the same graph give one child, because AddLayerNode skips a plain
        ' sibling with that Tag.
        For Each values In value.Values
            If TypeOf values Is GradientShape AndAlso CType(values, GradientShape).EndPort IsNot Nothing Then
                AddLayerNode(node.Nodes, CType(values, GradientShape).EndPort, "")
            End If
        Next
    End Sub
    Private Sub SelectNodeByPath(ByVal path As String)
        ' FullPath joins node texts with the tree's PathSeparator, a backslash by default, and
        ' this split undoes that join.
        Dim path_str As String() = path.Split(CChar("\"))
        Dim n As System.Windows.Forms.TreeNodeCollection = LayerTree.Nodes
        LayerTree.SelectedNode = FindNodeByPath(n, path_str, 0)
        n = Nothing
        path_str = Nothing
    End Sub
    ''' <summary>
    ''' Follows only the first sibling whose text matches. If the path fails below it, later
    ''' siblings with the same text are not tried.
    ''' </summary>
    Private Function FindNodeByPath(ByVal node As System.Windows.Forms.TreeNodeCollection, ByVal path() As String, ByVal depth As Integer) As System.Windows.Forms.TreeNode
        For Each layerNode As System.Windows.Forms.TreeNode In node
            If layerNode.Text = path(depth) Then
                If depth = path.GetUpperBound(0) Then
                    Return layerNode
                Else
                    Return FindNodeByPath(layerNode.Nodes, path, depth + 1)
                End If
            End If
        Next
        Return Nothing
    End Function

    Private Sub ViewLayerNodeSelecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles LayerTree.AfterSelect
        e.Node.BackColor = SystemColors.Highlight
        RaiseEvent NodeSelected(CType(LayerTree.SelectedNode.Tag, NodeGraph))
    End Sub
    ''' <summary>
    ''' Raises NodeSelected even when the clicked node was already selected, a case in which
    ''' AfterSelect does not fire.
    ''' </summary>
    Private Sub ViewLayerNodeClicking(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles LayerTree.NodeMouseClick
        e.Node.BackColor = System.Drawing.SystemColors.Highlight
        LayerTree.SelectedNode = e.Node
        RaiseEvent NodeSelected(CType(LayerTree.SelectedNode.Tag, NodeGraph))
    End Sub
    ''' <summary>
    ''' Clears every highlight first, so after AfterSelect only the new node keeps the highlight
    ''' color.
    ''' </summary>
    Private Sub WorldNode_BeforeSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles LayerTree.BeforeSelect
        ViewLayerNode_BackColor(LayerTree.Nodes)
    End Sub
    Private Sub ViewLayerNode_BackColor(ByVal node As System.Windows.Forms.TreeNodeCollection)
        Dim selectNode As System.Windows.Forms.TreeNode
        For Each selectNode In node
            selectNode.BackColor = LayerTree.BackColor
            ViewLayerNode_BackColor(selectNode.Nodes)
        Next
    End Sub

    ''' <summary>
    ''' Children without children of their own get their linked graphs now. The level below the one
    ''' being opened is therefore filled in advance and shows expand markers where links exist.
    ''' </summary>
    Private Sub WorldNode_BeforeExpand(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles LayerTree.BeforeExpand
        For Each node As System.Windows.Forms.TreeNode In e.Node.Nodes
            If node.Nodes.Count = 0 Then
                AddLinkedNodes(node, CType(node.Tag, NodeGraph))
            End If
        Next
    End Sub

    Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

End Class
