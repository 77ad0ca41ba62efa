' A small working stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win.UltraWinTree: UltraTree is a TreeView and UltraTreeNode a TreeNode
' underneath; nodes are added by key and text, checked through CheckedState, and the tree's
' AfterSelect, BeforeExpand and AfterCheck events carry the UltraTreeNodes.

Namespace Infragistics.Win.UltraWinTree

    ''' <summary>
    ''' Imitates the Infragistics tree on top of the Windows Forms TreeView. TreeNodesCollection
    ''' wraps a TreeNodeCollection and creates UltraTreeNodes. Each Override pushes its settings
    ''' through a callback into its node or tree. The shadowed events re-raise the TreeView events
    ''' with the UltraTreeNode attached.
    ''' </summary>
    Public Enum NodeStyle
        [Default] = 0
        Standard = 1
        CheckBox = 2
        CheckBoxTriState = 3
        OptionButton = 4
    End Enum

    Public Enum SelectType
        [Default] = 0
        None = 1
        [Single] = 2
        Extended = 3
        SingleAutoDrag = 4
        ExtendedAutoDrag = 5
    End Enum

    Public Enum NodePosition
        First = 0
        Last = 1
        [Next] = 2
        Previous = 3
    End Enum

    Public Enum ShowExpansionIndicator
        [Default] = 0
        Always = 1
        Never = 2
        CheckOnExpand = 3
        CheckOnDisplay = 4
    End Enum

    ''' <summary>Settings of the tree or of one node.</summary>
    Public Class [Override]
        Private mApply As Action
        Private mNodeStyle As NodeStyle

        Friend Sub New(ByVal apply As Action)
            mApply = apply
            NodeAppearance = New Appearance()
            AddHandler NodeAppearance.Changed, Sub(s, e) Changed()
        End Sub

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Private Sub Changed()
            If mApply IsNot Nothing Then mApply()
        End Sub

        Friend Sub SetApply(ByVal apply As Action)
            mApply = apply
        End Sub

        Public ReadOnly Property NodeAppearance() As Appearance

        Public Property NodeStyle() As NodeStyle
            Get
                Return mNodeStyle
            End Get
            Set(ByVal value As NodeStyle)
                mNodeStyle = value
                Changed()
            End Set
        End Property

        ''' <summary>
        ''' Multiline, SelectionType, ShowExpansionIndicator, HotTracking, ItemHeight and the active
        ''' and selected appearances are only stored and have no effect here, while Infragistics
        ''' applies them.
        ''' </summary>
        Public Property Multiline() As DefaultableBoolean
        Public Property SelectionType() As SelectType
        Public Property ShowExpansionIndicator() As ShowExpansionIndicator
        Public Property HotTracking() As DefaultableBoolean
        Public Property ActiveNodeAppearance() As Appearance = New Appearance()
        Public Property SelectedNodeAppearance() As Appearance = New Appearance()
        Public Property ItemHeight() As Integer
    End Class

    Public Class UltraTreeNode
        Inherits TreeNode

        Private mNodes As TreeNodesCollection
        Private mOverride As [Override]

        Public Sub New()
        End Sub

        Public Sub New(ByVal key As String, ByVal text As String)
            MyBase.New(text)
            Name = If(key, "")
        End Sub

        Public Sub New(ByVal key As String)
            Me.New(key, key)
        End Sub

        Public Property Key() As String
            Get
                Return Name
            End Get
            Set(ByVal value As String)
                Name = value
            End Set
        End Property

        Public Shadows ReadOnly Property Nodes() As TreeNodesCollection
            Get
                If mNodes Is Nothing Then mNodes = New TreeNodesCollection(MyBase.Nodes)
                Return mNodes
            End Get
        End Property

        Public Shadows ReadOnly Property Parent() As UltraTreeNode
            Get
                Return TryCast(MyBase.Parent, UltraTreeNode)
            End Get
        End Property

        Public ReadOnly Property Control() As UltraTree
            Get
                Return TryCast(TreeView, UltraTree)
            End Get
        End Property

        ''' <summary>
        ''' Indeterminate is stored as checked and never read back, so the getter gives only Checked
        ''' or Unchecked, while Infragistics keeps the third state for tri-state nodes.
        ''' </summary>
        Public Property CheckedState() As CheckState
            Get
                Return If(Checked, CheckState.Checked, CheckState.Unchecked)
            End Get
            Set(ByVal value As CheckState)
                Checked = (value <> CheckState.Unchecked)
            End Set
        End Property

        Public Property Expanded() As Boolean
            Get
                Return IsExpanded
            End Get
            Set(ByVal value As Boolean)
                If value Then Expand() Else Collapse()
            End Set
        End Property

        Public Property Selected() As Boolean
            Get
                Return TreeView IsNot Nothing AndAlso TreeView.SelectedNode Is Me
            End Get
            Set(ByVal value As Boolean)
                If TreeView Is Nothing Then Return
                If value Then
                    TreeView.SelectedNode = Me
                ElseIf TreeView.SelectedNode Is Me Then
                    TreeView.SelectedNode = Nothing
                End If
            End Set
        End Property

        ''' <summary>A node beside this one: the first, last, next or previous of its siblings.</summary>
        Public Function GetSibling(ByVal position As NodePosition) As UltraTreeNode
            Select Case position
                Case NodePosition.Next
                    Return TryCast(NextNode, UltraTreeNode)
                Case NodePosition.Previous
                    Return TryCast(PrevNode, UltraTreeNode)
            End Select
            Dim siblings As TreeNodeCollection = If(MyBase.Parent IsNot Nothing, MyBase.Parent.Nodes, If(TreeView Is Nothing, Nothing, TreeView.Nodes))
            If siblings Is Nothing OrElse siblings.Count = 0 Then Return Nothing
            Return TryCast(siblings(If(position = NodePosition.First, 0, siblings.Count - 1)), UltraTreeNode)
        End Function

        ''' <summary>
        ''' Visible, Enabled, LeftImagesAlignment and the image lists are only stored, so the node
        ''' stays shown, clickable and without images, unlike Infragistics.
        ''' </summary>
        Public Property Visible() As Boolean = True
        Public Property Enabled() As Boolean = True
        Public Property LeftImagesAlignment() As VAlign
        Public ReadOnly Property LeftImages() As New List(Of Object)
        Public ReadOnly Property RightImages() As New List(Of Object)

        Public ReadOnly Property [Override]() As [Override]
            Get
                If mOverride Is Nothing Then mOverride = New [Override](AddressOf ApplyOverride)
                Return mOverride
            End Get
        End Property

        ''' <summary>Puts the node appearance on the node; a check-box style turns the tree's check boxes on.</summary>
        Friend Sub ApplyOverride()
            If mOverride Is Nothing Then Return
            Dim a As Appearance = mOverride.NodeAppearance
            If Not a.ForeColor.IsEmpty Then ForeColor = a.ForeColor
            If Not a.BackColor.IsEmpty Then BackColor = a.BackColor
            Dim baseFont As Font = If(TreeView Is Nothing, Nothing, TreeView.Font)
            Dim f As Font = a.FontData.ToFont(baseFont)
            If f IsNot baseFont Then NodeFont = f
            ' A check-box style on one node turns check boxes on for every node of the tree, while
            ' Infragistics gives the check box to that node only.
            If TreeView IsNot Nothing AndAlso (mOverride.NodeStyle = NodeStyle.CheckBox OrElse mOverride.NodeStyle = NodeStyle.CheckBoxTriState) Then TreeView.CheckBoxes = True
        End Sub
    End Class

    ''' <summary>The child nodes of a tree or node, made and handed out as UltraTreeNodes.</summary>
    Public Class TreeNodesCollection
        Implements IEnumerable
        Private ReadOnly mNodes As TreeNodeCollection

        Friend Sub New(ByVal nodes As TreeNodeCollection)
            mNodes = nodes
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return mNodes.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraTreeNode
            Get
                Return TryCast(mNodes(index), UltraTreeNode)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal key As String) As UltraTreeNode
            Get
                Return TryCast(mNodes(key), UltraTreeNode)
            End Get
        End Property

        Private Sub Added(ByVal node As UltraTreeNode)
            If node.Control IsNot Nothing AndAlso node.Control.CheckBoxesWanted Then node.TreeView.CheckBoxes = True
            node.ApplyOverride()
        End Sub

        Public Function Add(ByVal key As String, ByVal text As String) As UltraTreeNode
            Dim n As New UltraTreeNode(key, text)
            mNodes.Add(n)
            Added(n)
            Return n
        End Function

        Public Function Add(ByVal text As String) As UltraTreeNode
            Return Add(Nothing, text)
        End Function

        Public Function Add() As UltraTreeNode
            Return Add(Nothing, "")
        End Function

        Public Function Add(ByVal node As UltraTreeNode) As UltraTreeNode
            mNodes.Add(node)
            Added(node)
            Return node
        End Function

        Public Sub AddRange(ByVal nodes As UltraTreeNode())
            For Each n As UltraTreeNode In nodes
                Add(n)
            Next
        End Sub

        Public Function Insert(ByVal index As Integer, ByVal key As String, ByVal text As String) As UltraTreeNode
            Dim n As New UltraTreeNode(key, text)
            mNodes.Insert(index, n)
            Added(n)
            Return n
        End Function

        Public Function Insert(ByVal index As Integer, ByVal node As UltraTreeNode) As UltraTreeNode
            mNodes.Insert(index, node)
            Added(node)
            Return node
        End Function

        Public Sub Remove(ByVal node As UltraTreeNode)
            mNodes.Remove(node)
        End Sub

        Public Sub RemoveAt(ByVal index As Integer)
            mNodes.RemoveAt(index)
        End Sub

        Public Sub Clear()
            mNodes.Clear()
        End Sub

        Public Function Exists(ByVal key As String) As Boolean
            Return mNodes.ContainsKey(key)
        End Function

        Public Function IndexOf(ByVal node As UltraTreeNode) As Integer
            Return mNodes.IndexOf(node)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mNodes.GetEnumerator()
        End Function
    End Class

    Public Class SelectedNodesCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraTreeNode)
        Private ReadOnly mTree As UltraTree

        Friend Sub New(ByVal tree As UltraTree, ByVal nodes As IEnumerable(Of UltraTreeNode))
            mTree = tree
            For Each n As UltraTreeNode In nodes
                MyBase.InsertItem(Count, n)
            Next
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            If mTree IsNot Nothing Then mTree.SelectedNode = Nothing
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UltraTreeNode)
            MyBase.InsertItem(index, item)
            If mTree IsNot Nothing Then mTree.SelectedNode = item
        End Sub
    End Class

    Public Class NodeEventArgs
        Inherits EventArgs
        Private ReadOnly mNode As UltraTreeNode

        Public Sub New(ByVal node As UltraTreeNode)
            mNode = node
        End Sub

        Public ReadOnly Property TreeNode() As UltraTreeNode
            Get
                Return mNode
            End Get
        End Property
    End Class

    Public Class CancelableNodeEventArgs
        Inherits CancelEventArgs
        Private ReadOnly mNode As UltraTreeNode

        Public Sub New(ByVal node As UltraTreeNode)
            mNode = node
        End Sub

        Public ReadOnly Property TreeNode() As UltraTreeNode
            Get
                Return mNode
            End Get
        End Property
    End Class

    Public Class SelectEventArgs
        Inherits EventArgs
        Private ReadOnly mNew As SelectedNodesCollection

        Public Sub New(ByVal newSelections As SelectedNodesCollection)
            mNew = newSelections
        End Sub

        Public ReadOnly Property NewSelections() As SelectedNodesCollection
            Get
                Return mNew
            End Get
        End Property
    End Class

    Public Class UltraTree
        Inherits TreeView
        Implements ISupportInitialize

        Private mNodes As TreeNodesCollection
        Private mOverride As [Override]

        Public Shadows Event AfterSelect As EventHandler(Of SelectEventArgs)
        Public Shadows Event BeforeExpand As EventHandler(Of CancelableNodeEventArgs)
        Public Shadows Event AfterExpand As EventHandler(Of NodeEventArgs)
        Public Shadows Event AfterCheck As EventHandler(Of NodeEventArgs)

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property UseFlatMode() As DefaultableBoolean
        Public Property UseOsThemes() As DefaultableBoolean
        Public Property DisplayStyle() As Integer
        Public Property ViewStyle() As Integer

        Public Shadows ReadOnly Property Nodes() As TreeNodesCollection
            Get
                If mNodes Is Nothing Then mNodes = New TreeNodesCollection(MyBase.Nodes)
                Return mNodes
            End Get
        End Property

        Public Property [Override]() As [Override]
            Get
                If mOverride Is Nothing Then mOverride = New [Override](AddressOf ApplyOverride)
                Return mOverride
            End Get
            Set(ByVal value As [Override])
                mOverride = If(value, New [Override](AddressOf ApplyOverride))
                mOverride.SetApply(AddressOf ApplyOverride)
                ApplyOverride()
            End Set
        End Property

        Friend ReadOnly Property CheckBoxesWanted() As Boolean
            Get
                Return mOverride IsNot Nothing AndAlso (mOverride.NodeStyle = NodeStyle.CheckBox OrElse mOverride.NodeStyle = NodeStyle.CheckBoxTriState)
            End Get
        End Property

        Private Sub ApplyOverride()
            If CheckBoxesWanted Then CheckBoxes = True
            If mOverride IsNot Nothing AndAlso Not mOverride.NodeAppearance.ForeColor.IsEmpty Then ForeColor = mOverride.NodeAppearance.ForeColor
        End Sub

        ''' <summary>
        ''' Holds at most the one TreeView selection, whatever SelectionType says, and adding to it
        ''' selects the added node in place of the old one, while Infragistics keeps several nodes
        ''' selected under extended selection.
        ''' </summary>
        Public ReadOnly Property SelectedNodes() As SelectedNodesCollection
            Get
                Dim n As UltraTreeNode = TryCast(SelectedNode, UltraTreeNode)
                Return New SelectedNodesCollection(Me, If(n Is Nothing, New UltraTreeNode() {}, New UltraTreeNode() {n}))
            End Get
        End Property

        Public Property ActiveNode() As UltraTreeNode
            Get
                Return TryCast(SelectedNode, UltraTreeNode)
            End Get
            Set(ByVal value As UltraTreeNode)
                SelectedNode = value
            End Set
        End Property

        Public Function GetNodeByKey(ByVal key As String) As UltraTreeNode
            Dim found() As TreeNode = MyBase.Nodes.Find(key, True)
            Return If(found.Length = 0, Nothing, TryCast(found(0), UltraTreeNode))
        End Function

        Protected Overrides Sub OnAfterSelect(ByVal e As TreeViewEventArgs)
            MyBase.OnAfterSelect(e)
            RaiseEvent AfterSelect(Me, New SelectEventArgs(SelectedNodes))
        End Sub

        Protected Overrides Sub OnBeforeExpand(ByVal e As TreeViewCancelEventArgs)
            MyBase.OnBeforeExpand(e)
            Dim n As UltraTreeNode = TryCast(e.Node, UltraTreeNode)
            If n Is Nothing Then Return
            Dim args As New CancelableNodeEventArgs(n)
            RaiseEvent BeforeExpand(Me, args)
            If args.Cancel Then e.Cancel = True
        End Sub

        Protected Overrides Sub OnAfterExpand(ByVal e As TreeViewEventArgs)
            MyBase.OnAfterExpand(e)
            Dim n As UltraTreeNode = TryCast(e.Node, UltraTreeNode)
            If n IsNot Nothing Then RaiseEvent AfterExpand(Me, New NodeEventArgs(n))
        End Sub

        Protected Overrides Sub OnAfterCheck(ByVal e As TreeViewEventArgs)
            MyBase.OnAfterCheck(e)
            Dim n As UltraTreeNode = TryCast(e.Node, UltraTreeNode)
            If n IsNot Nothing Then RaiseEvent AfterCheck(Me, New NodeEventArgs(n))
        End Sub
    End Class

End Namespace
