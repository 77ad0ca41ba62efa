' A tree view that keeps which nodes were checked, expanded and selected across a rebuild of its
' nodes. Call SaveNodeStates before the nodes are replaced and RestoreNodeStates afterwards.
' Saving keys each node by a hash of its parent's key, its text and its level, and records the
' selection as a path of child indices. Restoring applies the flags to matching nodes and collects
' unmatched ones as new. The Boolean overload then selects a new node or the node at the saved
' path.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Windows.Forms
Imports DRALENIA.BPDS
Imports WIC.Common.Cryptography

Public Class TreeViewControl
    Inherits System.Windows.Forms.TreeView

    ''' <summary>
    ''' Saved flags keyed by node hash; the four collections are created lazily by the properties
    ''' below and shared by the save and restore passes.
    ''' </summary>
    Private mIsChecked As Dictionary(Of String, Boolean)
    Private mIsExpanded As Dictionary(Of String, Boolean)
    Private mIsNew As List(Of TreeNode)
    Private mSelectedNodeIndices As List(Of Integer)

    Private ReadOnly Property IsChecked() As Dictionary(Of String, Boolean)
        Get
            If (mIsChecked Is Nothing) Then mIsChecked = New Dictionary(Of String, Boolean)
            Return mIsChecked
        End Get
    End Property

    Private ReadOnly Property IsExpanded() As Dictionary(Of String, Boolean)
        Get
            If (mIsExpanded Is Nothing) Then mIsExpanded = New Dictionary(Of String, Boolean)
            Return mIsExpanded
        End Get
    End Property

    Private ReadOnly Property IsNew() As List(Of TreeNode)
        Get
            If (mIsNew Is Nothing) Then mIsNew = New List(Of TreeNode)
            Return mIsNew
        End Get
    End Property

    Private ReadOnly Property SelectedNodeIndices() As List(Of Integer)
        Get
            If (mSelectedNodeIndices Is Nothing) Then mSelectedNodeIndices = New List(Of Integer)
            Return mSelectedNodeIndices
        End Get
    End Property

    ''' <summary>
    ''' The parent's hash goes in before the node's text and level, so a key stands for the whole
    ''' text path. Root "A" hashes "A"+"0", and its child "B" hashes that result+"B"+"1". Siblings
    ''' with the same text share a key.
    ''' </summary>
    Private Function ComputeHash(ByVal PrefixText As String, ByVal Node As TreeNode) As String

        Using mImage As MemoryStream = New MemoryStream

            Using mWriter As StreamWriter = New StreamWriter(mImage, Encoding.Unicode)
                If Not (String.IsNullOrEmpty(PrefixText)) Then mWriter.Write(PrefixText)
                If Not (String.IsNullOrEmpty(Node.Text)) Then mWriter.Write(Node.Text)
                mWriter.Write(CStr(Node.Level))
                mWriter.Flush()
                mImage.Seek(0, SeekOrigin.Begin)
                ' The stream is rewound before the written bytes are hashed, and the digest comes
                ' back as Base64 text.
                Return Convert.ToBase64String(Cryptography.ComputeHash(mImage, Cryptography.HashEngine.SHA1))
            End Using

        End Using

    End Function

    ''' <summary>
    ''' Clears the previous snapshot first, so only the latest save can be restored.
    ''' </summary>
    Public Sub SaveNodeStates()
        IsChecked.Clear()
        IsExpanded.Clear()
        IsNew.Clear()
        SaveNodeStates(String.Empty, Me.Nodes)
        SaveSelectedNodeIndices()
    End Sub

    Private Sub SaveNodeStates(ByVal PrefixText As String, ByVal Nodes As TreeNodeCollection)
        Dim mNode As TreeNode
        Dim sHash As String
        For Each mNode In Nodes
            ' Compute hash of cosanguine-key data to uniquely identify this node
            '   - text offers content
            '   - level offers position
            sHash = ComputeHash(PrefixText, mNode)
            ' Save (by hash) the causal state of this node (checked, expanded)
            If Not (IsChecked.ContainsKey(sHash)) Then IsChecked.Add(sHash, mNode.Checked)
            ' For later siblings with the same text the key already exists, so the first sibling's
            ' flags are kept.
            If Not (IsExpanded.ContainsKey(sHash)) Then IsExpanded.Add(sHash, mNode.IsExpanded)
            ' Recursively save the state of descendant node states
            SaveNodeStates(sHash, mNode.Nodes)
        Next
    End Sub
    ''' <summary>
    ''' Builds the index path from the root down to the selected node; the third child of the second
    ''' root gives [1, 2]. With no selection the list stays empty.
    ''' </summary>
    Private Sub SaveSelectedNodeIndices()
        SelectedNodeIndices.Clear()
        Dim mNode As TreeNode = SelectedNode
        While (mNode IsNot Nothing) AndAlso (mNode.Parent IsNot Nothing)
            SelectedNodeIndices.Insert(0, mNode.Parent.Nodes.IndexOf(mNode))
            mNode = mNode.Parent
        End While
        If (mNode IsNot Nothing) Then SelectedNodeIndices.Insert(0, Nodes.IndexOf(mNode))
    End Sub

    ''' <summary>
    ''' Reapplies flags only; the selection is left unchanged.
    ''' </summary>
    Public Sub RestoreNodeStates()
        ' Restore from last saved state
        IsNew.Clear()
        RestoreNodeStates(String.Empty, Me.Nodes)
    End Sub

    ''' <summary>
    ''' IsNew is rebuilt by the restore pass, so both selection candidates are computed after it.
    ''' </summary>
    Public Sub RestoreNodeStates(ByVal IsEdit As Boolean)
        ' Restore from last saved state
        IsNew.Clear()
        RestoreNodeStates(String.Empty, Me.Nodes)
        Dim mSelectedNode As TreeNode = SelectUsingIsNew
        Dim mSelectedNodeSaved As TreeNode

        ' Select using last-saved indices
        mSelectedNodeSaved = SelectUsingSelectedNodeIndices

        If IsEdit Then

            '13080,24136 if the desired selection (based on IsNew) is at a deeper level than the previous selection, don't change the selection after cancel editing
            If Not (mSelectedNode Is Nothing) Then
                ' Count is one more than the old selection's level: a saved level-1 selection
                ' (Count 2) keeps a new level-1 node but drops a level-2 one. With nothing saved,
                ' every new node is dropped.
                If (mSelectedNode.Level >= SelectedNodeIndices.Count) Then
                    mSelectedNode = Nothing
                End If
            End If
        End If

        ' Select using last-newly-added node
        If Not (mSelectedNode Is Nothing) Then
            SelectedNode = mSelectedNode
        ElseIf (Not (mSelectedNodeSaved Is Nothing)) Then
            SelectedNode = mSelectedNodeSaved
        End If

        ' Initialize scroll-bars to expose this selection (track each immediate ancestor)
        If Not (SelectedNode Is Nothing) Then
            ExpandNode(SelectedNode)
        End If

    End Sub

    Protected Overrides Sub OnDrawNode(ByVal e As DrawTreeNodeEventArgs)
        ' The selected node keeps its highlight while the tree is unfocused; empty text gets a
        ' 4-pixel bar offset by one pixel instead of a full fill.
        If Not (e.Node Is Nothing) AndAlso (e.Node.IsSelected) AndAlso Not (Focused) Then
            ' Provide alternate highlight drawing when tree loses focus
            Dim mBackColor As Color = SystemColors.Highlight
            Dim mForeColor As Color = SystemColors.HighlightText
            Dim mRectangle As Rectangle = e.Bounds
            If String.IsNullOrEmpty(e.Node.Text) Then
                mRectangle.X += 1
                mRectangle.Width = 4
                Using mBrush As SolidBrush = New SolidBrush(mBackColor)
                    e.Graphics.FillRectangle(mBrush, mRectangle)
                End Using
            Else
                Using mBrush As SolidBrush = New SolidBrush(mBackColor)
                    e.Graphics.FillRectangle(mBrush, mRectangle)
                End Using
                TextRenderer.DrawText(e.Graphics, e.Node.Text, Font, mRectangle, mForeColor, TextFormatFlags.Default)
            End If
        Else
            ' Provide standard drawing when tree is not selected
            e.DrawDefault = True
            MyBase.OnDrawNode(e)
        End If
    End Sub

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        MyBase.OnVisibleChanged(e)
        ' Worarround for OwnerdrawText disappearing on hide/show tree
        If Visible Then Invalidate()
    End Sub

    ''' <summary>
    ''' Expands the node and every ancestor up to the root, then scrolls it into view.
    ''' </summary>
    Private Sub ExpandNode(ByVal SelectedNode As TreeNode)
        ' Initialize scroll-bars to expose this selection (track each immediate ancestor)
        Dim mNode As TreeNode = SelectedNode
        While Not (mNode Is Nothing)
            mNode.Expand()
            mNode = mNode.Parent
        End While
        If Not (SelectedNode Is Nothing) Then
            SelectedNode.EnsureVisible()
        End If

    End Sub

    ''' <summary>
    ''' Follows the same hash chain as the save pass. A node found in neither dictionary goes into
    ''' IsNew before its children, so a new parent comes before its descendants.
    ''' </summary>
    Private Sub RestoreNodeStates(ByVal PrefixText As String, ByVal Nodes As TreeNodeCollection)
        Dim mIsChecked As Boolean
        Dim mIsExpanded As Boolean
        Dim mNode As TreeNode
        Dim bNodeStatePreviouslyStored As Boolean
        Dim sHash As String

        For Each mNode In Nodes
            ' Compute hash of cosanguine-key data to uniquely identify this node
            '   - text offers content
            '   - level offers position
            sHash = ComputeHash(PrefixText, mNode)

            ' Preset to initial state to unselected
            mIsChecked = False
            mIsExpanded = False
            bNodeStatePreviouslyStored = False


            ' De-marshal cached state (by hash) for this node (checked, expanded); if none found, consider this node as "new"
            If (Not IsChecked.ContainsKey(sHash)) AndAlso (Not IsExpanded.ContainsKey(sHash)) Then
                If Not IsNew.Contains(mNode) Then
                    IsNew.Add(mNode)
                End If
            Else
                If (IsChecked.ContainsKey(sHash)) Then mIsChecked = IsChecked.Item(sHash)
                If (IsExpanded.ContainsKey(sHash)) Then mIsExpanded = IsExpanded.Item(sHash)
            End If

            ' Recursively restore the state of descendant node states
            RestoreNodeStates(sHash, mNode.Nodes)

            ' Restore saved/cached state of this node
            mNode.Checked = mIsChecked
            ' Expand or Collapse is called only when the state differs; unmatched nodes end
            ' unchecked and collapsed.
            If Not mIsExpanded AndAlso mNode.IsExpanded Then
                mNode.Collapse()
            ElseIf mIsExpanded AndAlso Not mNode.IsExpanded Then
                mNode.Expand()
            End If

        Next
    End Sub
    ''' <summary>
    ''' Scans IsNew from last to first using &lt;=, so it returns the shallowest new node and, among
    ''' ties, the one added earliest. Levels [2, 1, 1] give the second entry; an empty list gives
    ''' Nothing.
    ''' </summary>
    Private Function SelectUsingIsNew() As TreeNode
        '16310 - following logic will use the last new node selcted 
        ' -- expand & revert to cached state
        Dim mNode As TreeNode
        Dim mLevel As Integer = Integer.MaxValue
        Dim mNodeToSelect As TreeNode = Nothing

        '17185 select the node with the top level from the nodes added (closest relative). 

        For insertionIdx As Integer = IsNew.Count - 1 To 0 Step -1
            mNode = IsNew.Item(insertionIdx)
            If mNode.Level <= mLevel Then
                mLevel = mNode.Level
                mNodeToSelect = mNode
            End If

        Next
        
        Return mNodeToSelect
    End Function

    Private Function SelectUsingSelectedNodeIndices() As TreeNode
        ' Select using last-saved indices
        Return SelectUsingSelectedNodeIndices(Nodes, 0, SelectedNodeIndices)
    End Function

    ''' <summary>
    ''' Follows the path one level per call and returns the deepest node it reaches, so a parent
    ''' that has lost its children is returned itself. Clamped indices are written back into the
    ''' shared list.
    ''' </summary>
    Private Function SelectUsingSelectedNodeIndices(ByVal Nodes As TreeNodeCollection, ByVal Level As Integer, ByVal Indices As List(Of Integer)) As TreeNode
        Dim mNode As TreeNode
        Dim mSelectedNode As TreeNode

        If (Nodes.Count > 0) AndAlso (0 <= Level) AndAlso (Level < Indices.Count) Then
            Dim mIndex As Integer = Indices.Item(Level)

            ' A negative index becomes the first node; deeper indices become MaxValue, so later
            ' levels clamp to their last child.
            If mIndex < 0 Then
                mIndex = 0
                If (0 <= mIndex) AndAlso (mIndex < Nodes.Count) Then
                    Indices.Item(Level) = mIndex
                    For iIndex As Integer = (Level + 1) To Indices.Count - 1
                        Indices.Item(iIndex) = Integer.MaxValue
                    Next
                End If
            ElseIf mIndex >= Nodes.Count Then
                ' An index past the end becomes the last node; deeper indices become MinValue and
                ' clamp to the first child. Path [3, 0] with two roots yields the second root's
                ' first child.
                mIndex = Nodes.Count - 1
                If (0 <= mIndex) AndAlso (mIndex < Nodes.Count) Then
                    Indices.Item(Level) = mIndex
                    For iIndex As Integer = (Level + 1) To Indices.Count - 1
                        Indices.Item(iIndex) = Integer.MinValue
                    Next
                End If
            End If
            If (0 <= mIndex) AndAlso (mIndex < Nodes.Count) Then
                mNode = Nodes.Item(mIndex)
                mSelectedNode = SelectUsingSelectedNodeIndices(mNode.Nodes, Level + 1, Indices)
                If Not (mSelectedNode Is Nothing) Then Return mSelectedNode
                If Not (mNode Is Nothing) Then Return mNode
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' After every message the draw mode is forced to OwnerDrawText, which OnDrawNode needs;
    ''' OwnerDrawAll also loses ResizeRedraw.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        MyBase.WndProc(m)
        Select Case DrawMode
            Case TreeViewDrawMode.Normal
                DrawMode = TreeViewDrawMode.OwnerDrawText
            Case TreeViewDrawMode.OwnerDrawAll
                DrawMode = TreeViewDrawMode.OwnerDrawText
                SetStyle(ControlStyles.ResizeRedraw, False)
        End Select
    End Sub

    ''' <summary>
    ''' Depth-first walk that adds each node's Tag when it is an instance of DataType or of a
    ''' derived or implementing type; a Tag shared by several nodes is added once.
    ''' </summary>
    Private Sub GetItems(ByVal TreeNodes As TreeNodeCollection, ByVal Items As BusinessObjectCollection, ByVal DataType As Type)
        Dim mNode As TreeNode
        If Not (Nodes Is Nothing) Then
            For Each mNode In TreeNodes
                If (mNode.Tag IsNot Nothing) AndAlso (DataType.IsAssignableFrom(mNode.Tag.GetType)) Then
                    If Not (Items.Contains(mNode.Tag)) Then Items.Add(mNode.Tag)
                End If
                If (mNode.Nodes.Count > 0) Then GetItems(mNode.Nodes, Items, DataType)
            Next
        End If
    End Sub


    Public Function GetItems(ByVal CollectionType As Type, ByVal DataType As Type) As BusinessObjectCollection
        ' CollectionType needs a public parameterless constructor and must be a
        ' BusinessObjectCollection, or creation or the cast throws.
        Dim Results As BusinessObjectCollection = CType(Activator.CreateInstance(CollectionType), BusinessObjectCollection)
        GetItems(Nodes, Results, DataType)
        Return Results
    End Function

End Class
