' Shows a vendor's events and their followup activities as a tree, with one root node per contract
' period and each event filed under every period whose date range holds its start date. NodeIndex
' links each occurrence ID to all the tree nodes that show it, so adding, deleting, syncing and
' colouring act on every copy at once. The add methods also keep each parent occurrence's followup
' list in step with the tree. The caller must assign NodeIndex and VendorEvents before loading or
' adding events, call Load once per contract period, and select a node before adding followups to
' the selection. Events are highlighted once their closing followup is present, using opening and
' closing type pairs that ColorizeTree fetches from the vendor service agent and colours read from
' a file in the working directory.
Imports WinExcel = Microsoft.Office.Interop.Excel
Imports System.IO
Imports System.Runtime.InteropServices
Imports Wic.Windows.Common
Imports Wic.Common.WicGlobals
Imports Wic.Common
Imports Wic.ServiceAgents

Imports WIC.Vendor

Public Class WicTreeView
    Inherits TreeView

    Private Const ParentNodeHeader As String = "Vendor Events"
    ''' <summary>
    ''' Maps an occurrence ID (EventId for events, FollowupActivityId for followups, in one shared
    ''' key space) to every node showing that occurrence. It is a list because an event can sit
    ''' under several periods and a followup under every copy of its parent. Nothing in this class
    ''' creates it, so it must be assigned before Load.
    ''' </summary>
    Public NodeIndex As Dictionary(Of Int32, List(Of WicTreeNode))
    Private mVendorEvents As WIC.Vendor.VendorEvents
    ''' <summary>
    ''' Set only by OnAfterSelect; AddFollowupToSelectedNode builds its new node under this node.
    ''' </summary>
    Private mCurrentNode As WicTreeNode
    Private mInitialApplicantFound As Boolean
    Public CurrentUserId As String = String.Empty
    Private mTotalSanctionPoints As Decimal

    Public Event WicNodeChanged(ByVal currentNode As WicTreeNode)
    ''' <summary>
    ''' True only while Load runs, so the TotalSanctionPoints setter stays silent during a bulk
    ''' load.
    ''' </summary>
    Private mLoading As Boolean = False
    Public Event TotalSanctionPointsChanged(ByVal Total As Integer)

#Region "Class Level Properties"

    Public Property VendorEvents() As WIC.Vendor.VendorEvents
        Get
            Return Me.mVendorEvents
        End Get
        Set(ByVal value As WIC.Vendor.VendorEvents)
            Me.mVendorEvents = value
        End Set
    End Property

    Public Shadows Property SelectedNode() As WicTreeNode
        Get
            ' When nothing is selected, the first root stands in, so callers get a node on any
            ' non-empty tree and Nothing only when the tree is empty.
            If Not MyBase.SelectedNode Is Nothing Then
                Return CType(MyBase.SelectedNode, WicTreeNode)
            ElseIf Nodes.Count > 0 Then
                Return CType(Me.Nodes(0), WicTreeNode)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As WicTreeNode)
            MyBase.SelectedNode = value
        End Set
    End Property

    Public WriteOnly Property TotalSanctionPoints As Integer
        Set(ByVal value As Integer)
            ' Zero is dropped, so listeners only ever get 0 from AddEventToRootNode and -1 from
            ' Load, which raise the event directly and bypass this setter.
            If Not mLoading Then
                If value <> 0 Then

                    RaiseEvent TotalSanctionPointsChanged(value)

                End If
            End If
        End Set
    End Property

    Public ReadOnly Property SelectedOccurence() As WIC.Vendor.Occurence
        Get
            If Me.SelectedNode Is Nothing Then
                Return Nothing

            Else

                Dim mOccurence = SelectedNode.NodeInfo.Occurence
                If mOccurence Is Nothing Then
                    Return Nothing
                Else
                    ' ParentID on the returned occurrence is overwritten from the selected node on
                    ' every read, so it reflects where that node sits rather than a stored value.
                    mOccurence.ParentID = Me.SelectedNode.ParentID
                End If
                Return mOccurence
            End If

        End Get
    End Property

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Every event in the passed collection goes under the single new root built from
    ''' contractdates, whatever its start date. The events are not added to mVendorEvents here.
    ''' </summary>
    Public Sub Load(ByVal contractdates As String, ByRef VendorEvents As WIC.Vendor.VendorEvents)
        Dim rootNode As WicTreeNode
        ' BeginUpdate and EndUpdate bracket the whole load so the control repaints once.
        BeginUpdate()
        mLoading = True
        rootNode = AddRootNodes(contractdates)

        For Each mevent As VendorEvent In VendorEvents
            AddEventToRootNode(rootNode, mevent)
        Next
        mLoading = False

        ' Raised after mLoading is cleared, so listeners get one -1 for the finished load on top
        ' of the 0 raised for each event added.
        RaiseEvent TotalSanctionPointsChanged(-1)
        EndUpdate()
    End Sub

    Public Function GetNodesOfThisType(ByVal TypeID As Integer, Optional ByVal SkipDupes As Boolean = False) As List(Of WicTreeNode)
        Dim retVal As New List(Of WicTreeNode)
        For Each lst In NodeIndex.Values
            For Each nd In lst
                If nd.NodeInfo.TypeId = TypeID Then
                    retVal.Add(nd)
                End If
                ' With SkipDupes only the first node of each ID's list is examined, matched or
                ' not, so each occurrence is counted at most once no matter how many periods show
                ' it.
                If SkipDupes Then
                    Exit For
                End If
            Next
        Next
        Return retVal
    End Function

    ''' <summary>
    ''' Only descriptions containing the exact text "Inventoy Audit" change. The first matching node
    ''' found across the whole index gets the first-visit text. The flag then stays set for every
    ''' later list, and in each of them the first matching node gets the second-visit text. For
    ''' example, if ID 10 holds nodes a and b and ID 11 holds c, then a becomes first visit, b
    ''' second, and c second. The result is always True.
    ''' </summary>
    Public Function ChangeNodeDescriptionInvAudit(ByVal TypeID As Integer, Optional ByVal SkipDupes As Boolean = False) As Boolean
        Dim nameChanged As Boolean = False
        For Each lst In NodeIndex.Values
            For Each nd In lst
                If nd.NodeInfo.TypeId = TypeID Then
                    If nameChanged Then

                        nd.NodeInfo.Description = nd.NodeInfo.Description.Replace("Inventoy Audit", "Inventory Audit Second Visit")
                        Exit For
                    Else
                        nameChanged = True
                        nd.NodeInfo.Description = nd.NodeInfo.Description.Replace("Inventoy Audit", "Inventory Audit First Visit")
                    End If

                End If
            Next
        Next
        Return True
    End Function


    Public Function GetANodeWithThisID(ByVal OccurenceID As Int32, Optional ByVal bOnlyVisibleNodes As Boolean = True) As WicTreeNode
        If Not NodeIndex.ContainsKey(OccurenceID) Then
            Return Nothing
        Else
            Dim mList = NodeIndex(OccurenceID)
            If mList Is Nothing Then
                Return Nothing
            Else
                ' A lone node is returned even when its root is hidden, because the visibility
                ' filter only applies when there are copies to choose between.
                If mList.Count = 1 Then
                    Return mList(0)

                Else
                    ' MORE THAN 1 NODE WITH THIS ID
                    ' RETURN THE NODE UNDER THE EARLIEST ROOT NODE
                    Dim RetNode As WicTreeNode = Nothing
                    Dim RetRootNode As WicTreeNode = Nothing
                    Dim RootNode As WicTreeNode
                    For Each nd In mList

                        RootNode = nd.RootNode()
                        ' hide invisible rootnodes
                        If bOnlyVisibleNodes AndAlso Not Me.Nodes.Contains(RootNode) Then
                            Continue For
                        End If
                        ' Keeps the copy whose root has the smallest NodeDate. The comparison is
                        ' strict, so on a tie the first copy in the list wins.
                        If RetRootNode Is Nothing OrElse RetRootNode.NodeInfo.NodeDate > RootNode.RootNode().NodeInfo.NodeDate Then
                            RetNode = nd
                            RetRootNode = RootNode

                        End If
                    Next


                    Return RetNode
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Only the roots shown change. Hidden nodes keep their NodeIndex entries, so ID-based adds and
    ''' deletes still reach them. Every stored root with matching text is shown.
    ''' </summary>
    Public Sub ShowThisNodeOnly(ByVal sText As String)
        BeginUpdate()
        Nodes.Clear()
        For Each rootnode As clsRootNode In mRootNodes
            If rootnode.Text = sText Then
                If Not Nodes.Contains(rootnode.Node) Then
                    Nodes.Add(rootnode.Node)
                End If
                rootnode.Node.Expand()
            End If

        Next
        EndUpdate()
    End Sub

    Public Sub ShowAllNodes()
        BeginUpdate()
        ' With exactly one root showing, it is removed first so that re-adding restores the order
        ' of mRootNodes. Otherwise the lone root would stay at the top and the rest would be
        ' appended after it. With several showing, only the missing roots are appended.
        If Nodes.Count = 1 Then
            Nodes.Clear()
        End If
        Dim bFirst As Boolean = True

        For Each rootnode As clsRootNode In mRootNodes
            If Not Nodes.Contains(rootnode.Node) Then
                Nodes.Add(rootnode.Node)
            End If
            ' Only the first period in mRootNodes order is left expanded, and every other one is
            ' collapsed.
            If bFirst Then
                rootnode.Node.Expand()
                bFirst = False
            Else
                rootnode.Node.Collapse()
            End If
        Next
        EndUpdate()
    End Sub

    ''' <summary>
    ''' Root nodes are never put in NodeIndex, and mRootNodes keeps them in the order Load was
    ''' called.
    ''' </summary>
    Private Function AddRootNodes(ByVal sText As String) As WicTreeNode
        Dim rootnode As WicTreeNode
        rootnode = New WicTreeNode(sText, True)
        Me.Nodes.Add(rootnode)
        Dim cr As New clsRootNode(sText)
        cr.Node = rootnode
        mRootNodes.Add(cr)
        Return rootnode

    End Function

    ''' <summary>
    ''' Holds a period's root node together with the start and end dates parsed from its description
    ''' by VendorTreeLoader.
    ''' </summary>
    Private Class clsRootNode
        Public Node As WicTreeNode
        Public Text As String

        Public StartDate As DateTime
        Public EndDate As DateTime

        Public Sub New(ByVal sText As String)
            VendorTreeLoader.ConvertContractDescToDates(sText, StartDate, EndDate)
            Text = sText
        End Sub
        Public Function IsBetweenStartAndEnd(ByVal dt As DateTime) As Boolean
            ' Both ends are inclusive, so an event starting exactly on a period's start or end
            ' date belongs to that period.
            If StartDate <= dt AndAlso EndDate >= dt Then
                Return True
            End If
            Return False
        End Function
    End Class
    ''' <summary>
    ''' Holds every period added since the last Clear, including ones ShowThisNodeOnly has taken out
    ''' of Nodes.
    ''' </summary>
    Private mRootNodes As New List(Of clsRootNode)

    ''' <summary>
    ''' Get the root node for the selected node.
    ''' </summary>
    Public ReadOnly Property RootNode() As WicTreeNode
        Get
            Dim ReturnNode As WicTreeNode
            ReturnNode = Me.SelectedNode
            If ReturnNode Is Nothing Then
                ReturnNode = CType(Me.Nodes(0), WicTreeNode)
            End If
            ' Climbs parents until it reaches a root-type node. If none is found, the topmost
            ' ancestor is returned.
            While ReturnNode.NodeInfo.TreeNodeType <> TreeNodeTypeEnum.tntRootNode
                If Not ReturnNode.Parent Is Nothing Then
                    ReturnNode = ReturnNode.Parent
                Else
                    Exit While
                End If
            End While

            Return ReturnNode
        End Get
    End Property

    ''' <summary>
    ''' Get the root node for the occurence submitted.
    ''' </summary>
    Public ReadOnly Property RootNode(ByVal VendorEvent As WIC.Vendor.VendorEvent) As WicTreeNode
        Get
            Dim foundRootNode As WicTreeNode = Nothing
            For Each cr As clsRootNode In mRootNodes
                ' No loop exit, so when several periods hold the date, the last one in mRootNodes
                ' order wins. The result is Nothing when no period holds it.
                If cr.IsBetweenStartAndEnd(VendorEvent.StartDate) Then
                    foundRootNode = cr.Node
                End If
            Next
            Return foundRootNode
        End Get
    End Property

    ''' <summary>
    ''' Clears all nodes in the treeview.
    ''' </summary>
    Public Sub Clear()
        Me.Nodes.Clear()
        If Not NodeIndex Is Nothing Then
            NodeIndex.Clear()
        End If
        If Not mRootNodes Is Nothing Then
            mRootNodes.Clear()
        End If
        ' Resetting the flag lets the next TypeId 1 event become the initial applicant again.
        ' mVendorEvents and the colouring tables are left as they are.
        mInitialApplicantFound = False
    End Sub

    ''' <summary>
    ''' Add an event to the tree.
    ''' </summary>
    Private Function AddEventToRootNode(ByRef RootNode As WicTreeNode, ByRef VendorEvent As WIC.Vendor.VendorEvent) As WicTreeNode

        If RootNode Is Nothing Then
            Return Nothing
        End If

        ' The node is filed under the event's EventId, so later lookups find this copy along with
        ' copies under other periods.
        Dim eventNode As New WicTreeNode(VendorEvent, RootNode, Me.NodeIndex)
        VendorTreeLoader.AddToIndex(NodeIndex, VendorEvent.EventId, eventNode)

        ' mInitialApplicantFound is reset only by Clear, so only the first TypeId 1 event
        ' added since the last Clear gets the flag.
        If mInitialApplicantFound = False And eventNode.NodeInfo.TypeId = 1 Then

            mInitialApplicantFound = True
            eventNode.NodeInfo.IsInitialApplicant = True
        End If

        ' Raised on every added event, including during Load, because it goes straight to the
        ' event and not through the guarded setter.
        RaiseEvent TotalSanctionPointsChanged(0)
        Return eventNode
    End Function


#End Region


#Region "Add Occurences"

    ''' <summary>
    ''' Add a vendor occurence to the treeview at the selected node.
    ''' </summary>
    Public Sub AddOccurence(ByRef Occurence As WIC.Vendor.Occurence, Optional ByVal ParentID As Int32 = Int32.MinValue)
        ' Events find their periods by start date. With no ParentID, a followup goes under the
        ' selected node. Otherwise it goes under every copy of the parent whose kind (event or
        ' followup) matches the kind of the selected node.
        If Occurence.IsEvent Then
            AddNewEvent(Occurence)

        ElseIf ParentID = Int32.MinValue Then
            Me.AddFollowupToSelectedNode(Occurence)

        Else
            Dim bSelectedNodeIsEvent As Boolean = (Me.SelectedNode.NodeInfo.TreeNodeType = TreeNodeTypeEnum.tntEvent)
            AddFollowupToOccurence(Occurence, ParentID, bSelectedNodeIsEvent)
        End If
    End Sub

    Public LastNewNode As WicTreeNode

    ''' <summary>
    ''' Add a new event and find it's proper place in the treeview
    ''' </summary>
    Private Sub AddNewEvent(ByRef VendorEvent As WIC.Vendor.VendorEvent)
        LastNewNode = Nothing

        ' mVendorEvents must have been assigned through VendorEvents first. The event is added to
        ' it only once, even if AddNewEvent runs again for it.
        If Me.mVendorEvents.Contains(VendorEvent) = False Then
            Me.mVendorEvents.Add(VendorEvent)
        End If

        Dim cr As clsRootNode = Nothing
        For Each nd As clsRootNode In mRootNodes
            If nd.IsBetweenStartAndEnd(VendorEvent.StartDate) Then
                Dim wtPeriodNode As WicTreeNode
                wtPeriodNode = Me.AddEventToRootNode(nd.Node, VendorEvent)
                ' The event goes under every period whose range holds its start date, and
                ' LastNewNode is its node under the latest-starting one. An event that no
                ' period holds stays in the events but gets no node.
                If cr Is Nothing OrElse nd.StartDate > cr.StartDate Then

                    cr = nd
                    LastNewNode = wtPeriodNode
                End If
            End If
        Next
        If cr Is Nothing Then
            Return
        End If
        ' Colouring is checked for the event's ID right after adding, so a self-closing event type
        ' is highlighted at once.
        cr.Node.ExpandAll()
        Colorize(VendorEvent.EventId)
    End Sub

    ''' <summary>
    ''' Adds a followup activity to the currently selected event.
    ''' </summary>
    Public Function AddFollowupToSelectedNode(ByRef followupActivity As WIC.Vendor.FollowupActivity) As WicTreeNode
        Dim retVal As WicTreeNode = Nothing
        If followupActivity Is Nothing Then
            Return retVal
        End If

        LastNewNode = Nothing
        ' Relies on a node having been selected, since mCurrentNode is set only in OnAfterSelect.
        Dim newNode As New WicTreeNode(followupActivity, Me.mCurrentNode, Me.NodeIndex)
        VendorTreeLoader.AddToIndex(NodeIndex, followupActivity.FollowupActivityId, newNode)
        LastNewNode = newNode

        If NodeIndex.ContainsKey(mCurrentNode.NodeInfo.NodeId) Then
            For indx = 0 To NodeIndex.Item(mCurrentNode.NodeInfo.NodeId).Count - 1
                Dim mnode As WicTreeNode = NodeIndex.Item(mCurrentNode.NodeInfo.NodeId).Item(indx)

                ' Copies of the selected occurrence that are of its own kind and do not already
                ' hold a child with this followup's ID each get a node. LastNewNode ends as
                ' whichever new node has the latest NodeDate.
                If mnode.NodeInfo.TreeNodeType = mCurrentNode.NodeInfo.TreeNodeType AndAlso Not mnode.HasChildWithID(followupActivity.FollowupActivityId) Then
                    newNode = Me.AddToNode(mnode, followupActivity)
                    If newNode.NodeInfo.NodeDate > LastNewNode.NodeInfo.NodeDate Then
                        LastNewNode = newNode
                    End If
                End If
            Next
        End If
        retVal = LastNewNode
        Colorize(followupActivity.FollowupActivityId)
        mCurrentNode.Expand()

        Return retVal
    End Function

    ''' <summary>
    ''' Adds a new followupactivity to the any occurence
    ''' </summary>
    Private Function AddFollowupToOccurence(ByRef newFollowupActivity As WIC.Vendor.FollowupActivity, ByRef ParentOccurenceID As Integer, ByVal ParentIsEvent As Boolean) As WicTreeNode
        LastNewNode = Nothing

        Dim ID As Integer = newFollowupActivity.FollowupActivityId
        If Me.NodeIndex.ContainsKey(ParentOccurenceID) Then

            For indx = 0 To Me.NodeIndex.Item(ParentOccurenceID).Count - 1
                ' An ID key can hold both event and followup nodes, so only copies of the
                ' requested kind receive the followup.
                If (ParentIsEvent And Me.NodeIndex.Item(ParentOccurenceID).Item(indx).NodeInfo.TreeNodeType = TreeNodeTypeEnum.tntEvent) _
                    Or (Not ParentIsEvent And Me.NodeIndex.Item(ParentOccurenceID).Item(indx).NodeInfo.TreeNodeType = TreeNodeTypeEnum.tntFollowupActivity) Then

                    Dim existingNode As WicTreeNode = Me.NodeIndex.Item(ParentOccurenceID).Item(indx)

                    If Not existingNode.HasChildWithID(ID) Then

                        Dim followupNode = Me.AddToNode(existingNode, newFollowupActivity)
                        ' LastNewNode ends as the added copy with the latest NodeDate. It stays
                        ' Nothing when the parent ID is unknown or every copy already had the
                        ' child, although Colorize still runs.
                        If LastNewNode Is Nothing OrElse followupNode.NodeInfo.NodeDate > LastNewNode.NodeInfo.NodeDate Then
                            LastNewNode = followupNode
                        End If
                    End If
                End If
            Next
        End If

        Colorize(ID)

        Return LastNewNode
    End Function

    Public Function AddFollowupToOccurence(ByRef newFollowupActivity As WIC.Vendor.FollowupActivity, ByRef ParentOccurenceID As Integer) As WicTreeNode
        LastNewNode = Nothing
        Dim ID As Integer = newFollowupActivity.FollowupActivityId

        If Me.NodeIndex.ContainsKey(ParentOccurenceID) Then

            ' Unlike the private overload, this one adds under every node filed under the parent
            ' ID, whatever its kind.
            For indx = 0 To Me.NodeIndex.Item(ParentOccurenceID).Count - 1

                Dim existingNode As WicTreeNode = Me.NodeIndex.Item(ParentOccurenceID).Item(indx)

                If Not existingNode.HasChildWithID(ID) Then

                    Dim followupNode = Me.AddToNode(existingNode, newFollowupActivity)
                    If LastNewNode Is Nothing OrElse followupNode.NodeInfo.NodeDate > LastNewNode.NodeInfo.NodeDate Then
                        LastNewNode = followupNode
                    End If
                End If
            Next

        End If
        Colorize(ID)

        Return LastNewNode
    End Function


    ''' <summary>
    ''' Adds a new node for the followup activity under the node passed in.
    ''' </summary>
    Private Function AddToNode(ByRef Node As WicTreeNode, ByRef followupActivity As WIC.Vendor.FollowupActivity) As WicTreeNode
        Dim newNode As New WicTreeNode(followupActivity, Node, Me.NodeIndex)
        VendorTreeLoader.AddToIndex(NodeIndex, followupActivity.FollowupActivityId, newNode)
        ' The parent's occurrence must not be Nothing. The followup is added to its list only when
        ' no followup with the same ID is there, so adding under several copies of one parent does
        ' not repeat it.
        If Node.NodeInfo.Occurence.FollowupActivities.GetFollowupByID(followupActivity.FollowupActivityId) Is Nothing Then
            Node.NodeInfo.Occurence.FollowupActivities.Add(followupActivity)
        End If
        Return newNode
    End Function

#End Region

    ''' <summary>
    ''' Deletes the Selected node.
    ''' </summary>
    Public Sub DeleteSelectedNode()
        DeleteNode(SelectedNode)
    End Sub

    ''' <summary>
    ''' Deletes the specified node.
    ''' </summary>
    Public Sub DeleteNode(ByRef SelNode As WicTreeNode)
        Dim mEventnode As WicTreeNode

        ' Every node filed under the ID is deleted, across all periods and parents, and then the
        ' key itself is dropped.
        If Me.NodeIndex.ContainsKey(SelNode.NodeInfo.NodeId) Then
            Dim mListToDelete As List(Of WicTreeNode) = Me.NodeIndex.Item(SelNode.NodeInfo.NodeId)
            For Each nd As WicTreeNode In mListToDelete
                ' Root parents are skipped. For other parents, the occurrence is also taken out of
                ' the parent occurrence's followup list so the model matches the tree.
                If Not nd.Parent Is Nothing AndAlso nd.Parent.NodeInfo.TreeNodeType <> TreeNodeTypeEnum.tntRootNode Then
                    If nd.Parent.NodeInfo.Occurence.FollowupActivities.Contains(SelNode.NodeInfo.Occurence) Then
                        nd.Parent.NodeInfo.Occurence.FollowupActivities.Remove(SelNode.NodeInfo.Occurence)
                    End If
                End If
                mEventnode = Nothing
                ' Fetched before Remove, while the node is still attached, so the owning event can
                ' be recoloured afterwards.
                mEventnode = nd.GetParentEventNode
                ' Runs backwards because each recursive call removes the child from nd.Nodes,
                ' which would shift forward indexes.
                For indx As Int32 = nd.Nodes.Count - 1 To 0 Step -1
                    DeleteNode(CType(nd.Nodes(indx), WicTreeNode))
                Next
                nd.NodeInfo.SanctionPoints = 0
                nd.Remove()
                If TypeOf nd.NodeInfo.Occurence Is VendorEvent Then

                    If Me.mVendorEvents.Contains(nd.NodeInfo.Occurence) Then
                        Me.mVendorEvents.Remove(nd.NodeInfo.Occurence)
                    End If
                Else
                    ' Removing a followup may remove an event's closing step, so its event's
                    ' colour is reset and worked out again.
                    Recolorize(mEventnode)
                End If
            Next
            Me.NodeIndex.Remove(SelNode.NodeInfo.NodeId)

            Return
        Else
            ' An ID missing from the index, such as a root node's, is removed only from the
            ' top-level Nodes.
            SelNode.NodeInfo.SanctionPoints = 0
            Me.Nodes.Remove(SelNode)
        End If
    End Sub

    ''' <summary>
    ''' Syncs the treeview info with the underlying arraylists.
    ''' </summary>
    Public Sub SyncTreeToOccurence(ByRef Occurence As WIC.Vendor.Occurence)
        If Me.NodeIndex.ContainsKey(Occurence.OccurenceID) Then

            For Each existingNode As WicTreeNode In Me.NodeIndex.Item(Occurence.OccurenceID)
                ' An ID key can hold both event and followup nodes, so only copies of the
                ' occurrence's own kind are synced.
                If (existingNode.NodeInfo.TreeNodeType = TreeNodeTypeEnum.tntEvent) <> Occurence.IsEvent Then
                    Continue For
                End If
                existingNode.RefreshText()
                Dim occurenceIDs As New List(Of Integer)

                For Each FollowupActivity As FollowupActivity In Occurence.FollowupActivities
                    occurenceIDs.Add(FollowupActivity.FollowupActivityId)
                Next

                Dim treenodes As New List(Of Integer)

                ' Runs backwards because DeleteNode removes children from this collection.
                ' Children whose IDs are no longer in the occurrence's followup list are deleted.
                For indx As Integer = existingNode.Nodes.Count - 1 To 0 Step -1
                    Dim childnode As WicTreeNode = CType(existingNode.Nodes(indx), WicTreeNode)
                    Dim followupID As Integer = childnode.NodeInfo.NodeId
                    If Not occurenceIDs.Contains(followupID) Then
                        Me.DeleteNode(childnode)
                    Else
                        treenodes.Add(followupID)
                    End If
                Next

                For Each followupActivity As FollowupActivity In Occurence.FollowupActivities
                    ' Followups missing from this copy are added only when their ID is positive.
                    ' Every other followup is synced recursively, once per copy of the parent.
                    If Not treenodes.Contains(followupActivity.FollowupActivityId) AndAlso followupActivity.FollowupActivityId > 0 Then

                        Me.AddFollowupToOccurence(followupActivity, Occurence.OccurenceID, Occurence.IsEvent)
                    Else
                        Me.SyncTreeToOccurence(followupActivity)
                    End If
                Next
            Next
        End If
    End Sub

    Protected Overrides Sub OnAfterSelect(ByVal e As System.Windows.Forms.TreeViewEventArgs)

        ' Listeners get WicNodeChanged rather than AfterSelect, because the base method that
        ' raises AfterSelect is not called.
        Me.mCurrentNode = CType(e.Node, WicTreeNode)
        If Me.mCurrentNode Is Nothing Then
            Me.mCurrentNode = Me.RootNode()

        End If
        RaiseEvent WicNodeChanged(Me.mCurrentNode)

    End Sub

    Public Sub RemoveUnusedNonContracts(ByRef ContractPeriodDates As List(Of String))
    End Sub

    Public Sub ExpandAndShow(ByVal ID As Int32)
        If Me.NodeIndex.ContainsKey(ID) Then
            For Each nd As WicTreeNode In Me.NodeIndex.Item(ID)
                nd.ExpandAndShow()
            Next
        End If
    End Sub

    Public Sub ColorizeTree()
        Dim lstoc As ClosingFollowupActivitys
        ' The closing table is fetched once and reused while the dictionary holds entries.
        ' Begin-only rows are skipped. A closing type of 0 marks an event type as self-closing.
        ' Any other value maps an opening event type to the followup type that closes it, and a
        ' second row with the same opening type would make Dictionary.Add throw.
        If mdicEventidsClosingFollowups.Count = 0 Then
            mdicEventidsClosingFollowups.Clear()
            lstoc = WIC.ServiceAgents.Instance.VendorServicesAgent().GetClosingFollowupActivity()
            For Each oc As ClosingFollowupActivity In lstoc
                If oc.Type = CanBeStarted.BeginOnly Then 'Begin
                    Continue For 'skip begin only
                Else
                    If oc.ClosingTypeID = 0 Then
                        mlstSelfClosingEvents.Add(oc.OpeningTypeID)
                    Else

                        mdicEventidsClosingFollowups.Add(oc.OpeningTypeID, oc.ClosingTypeID)
                    End If
                End If

            Next
        End If
        ' Colours are read from the file again on each call. Nodes already highlighted are not
        ' reset here.
        mHBack = GetColor()
        mHFore = GetForeColor()
        For Each tn As WicTreeNode In Nodes
            FindStart(tn)
        Next
    End Sub
    Private mdicEventidsClosingFollowups As New Dictionary(Of Integer, Integer)
    Private mlstSelfClosingEvents As New List(Of Integer)
    Private mHFore As Color = Color.Gainsboro
    Private mHBack As Color
    ''' <summary>
    ''' Descends only through non-event nodes, so an event's own children are checked by HasEnd and
    ''' never treated as starting points.
    ''' </summary>
    Private Sub FindStart(ByRef tn As WicTreeNode)
        If tn.NodeInfo.TreeNodeType = TreeNodeTypeEnum.tntEvent Then
            If mlstSelfClosingEvents.Contains(tn.NodeInfo.TypeId) Then
                ColorizeNode(tn)
            End If
            If mdicEventidsClosingFollowups.ContainsKey(tn.NodeInfo.TypeId) Then
                If HasEnd(tn, mdicEventidsClosingFollowups.Item(tn.NodeInfo.TypeId)) Then
                    ColorizeNode(tn)
                End If
            End If
        Else
            For Each ctn As WicTreeNode In tn.Nodes
                FindStart(ctn)

            Next
        End If

    End Sub
    Private Sub ColorizeNode(ByRef tn As WicTreeNode)
        Try
            tn.BackColor = mHBack
            tn.ForeColor = mHFore
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Function GetColor() As Color
        Try
            Dim FilePath As String = ".\OpenCloseFollowupColors.ini"
            If File.Exists(FilePath) Then
                Dim lines As String() = System.IO.File.ReadAllLines(FilePath)
                ' A file with fewer than two lines yields the default Color. Otherwise the first
                ' line is read as a whole ARGB integer, and text that CInt cannot convert raises
                ' an exception.
                If lines.Count < 2 Then
                    Return Nothing
                End If
                Return Color.FromArgb(CInt(lines(0)))
            Else
                ' With no file in the working directory, yellow is used.
                Return Color.Yellow
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Private Function GetForeColor() As Color
        Dim c As Color = GetColor()
        ' The sum of R, G and B runs from 0 to 765, and 381 is about half of that. For example,
        ' yellow gives 255 + 255 + 0 = 510, which is above 381, so text is black; a dark blue with
        ' R 0, G 0, B 128 sums to 128 and gets white.
        Dim num As Integer = CInt(c.R) + c.B + c.G
        If num > 381 Then ' ( 255 * 1.5 ) 
            Return Color.Black
        Else
            Return Color.White
        End If
    End Function
    ''' <summary>
    ''' Depth-first search that also checks the starting node itself, so it finds the closing type
    ''' anywhere in the event's subtree.
    ''' </summary>
    Private Function HasEnd(ByRef tn As WicTreeNode, ByVal EndTypeID As Integer) As Boolean
        If tn.NodeInfo.TypeId = EndTypeID Then
            Return True
        Else
            For Each ctn As WicTreeNode In tn.Nodes
                If HasEnd(ctn, EndTypeID) Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function
    Private Sub Recolorize(tn As WicTreeNode)
        Dim eventNode = tn.GetParentEventNode
        ' Plain colours are restored first so that FindStart re-highlights the event only if it is
        ' still closed.
        eventNode.BackColor = Color.White
        eventNode.ForeColor = Color.Black
        FindStart(eventNode)

    End Sub
    ''' <summary>
    ''' Works from the tables ColorizeTree filled, so nothing is highlighted until ColorizeTree has
    ''' run once. Event nodes are checked for being self-closing or for holding a closing child. A
    ''' followup whose type closes some event highlights its owning event when that event's closing
    ''' type is this followup's type.
    ''' </summary>
    Private Sub Colorize(ByVal ID As Integer)
        If Me.NodeIndex.ContainsKey(ID) Then
            For Each tn As WicTreeNode In Me.NodeIndex.Item(ID)
                If tn.NodeInfo.TreeNodeType = TreeNodeTypeEnum.tntEvent Then
                    If mlstSelfClosingEvents.Contains(tn.NodeInfo.TypeId) Then
                        ColorizeNode(tn)
                    Else

                        Dim e As WicTreeNode = tn
                        Dim id2 As Integer = e.NodeInfo.TypeId
                        If mdicEventidsClosingFollowups.ContainsKey(id2) Then
                            Dim i As Integer = mdicEventidsClosingFollowups(id2)
                            If e.HasChildWithTypeID(i) Then
                                ColorizeNode(e)

                            End If
                        End If
                    End If
                Else

                    If tn.NodeInfo.TreeNodeType = TreeNodeTypeEnum.tntFollowupActivity Then
                        If mdicEventidsClosingFollowups.ContainsValue(tn.NodeInfo.TypeId) Then
                            Dim EventNode As WicTreeNode = tn.GetParentEventNode
                            Dim e As WicTreeNode = EventNode
                            Dim id2 As Integer = e.NodeInfo.TypeId
                            If mdicEventidsClosingFollowups.ContainsKey(id2) Then
                                Dim i As Integer = mdicEventidsClosingFollowups(id2)
                                If i = tn.NodeInfo.TypeId Then
                                    ColorizeNode(e)
                                End If
                            End If
                        End If
                    End If
                End If

            Next
        End If
    End Sub

    ''' <summary>Determines whether the specified tn has the beginning node.</summary>
    ''' <param name="tn">The tn.</param>
    ''' <param name="BegTypeID">The beg type ID.</param>
    ''' <param name="BegNode">The beg node.</param>
    ''' <returns>
    ''' <c>true</c> if the specified tn has beg; otherwise, <c>false</c>.
    ''' </returns>
    Private Function HasBeg(ByRef tn As WicTreeNode, ByVal BegTypeID As Integer, ByRef BegNode As WicTreeNode) As Boolean

        If tn.NodeInfo.TypeId = BegTypeID Then
            BegNode = tn
            Return True
        ElseIf tn.Parent Is Nothing Then
            Return False
        Else
            Return HasBeg(tn.Parent, BegTypeID, BegNode)
        End If
    End Function

    Private Sub WicTreeView_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Dim clickPoint As New Point(e.X, e.Y)

            ' A right-click selects the node under the pointer first, so actions taken after the
            ' click work on that node. A click on empty space sets the selection to Nothing.
            SelectedNode = CType(GetNodeAt(clickPoint), WicTreeNode)
        End If
    End Sub

    ''' <summary>
    ''' Returns the top-level node whose subtree holds the given node, matched by reference. The
    ''' result is Nothing when the node is not under any node currently shown.
    ''' </summary>
    Public Function GetTopLevelNode(ByRef SelectedNode As WicTreeNode) As WicTreeNode


        For Each nd As WicTreeNode In Nodes
            Dim lastnode As WicTreeNode = GetTopLevelNode(nd, SelectedNode)
            If Not lastnode Is Nothing Then
                Return nd
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Only whether the result is Nothing matters to the caller: it is non-Nothing when
    ''' SelectedNode is ParentNode itself or lies anywhere below it.
    ''' </summary>
    Private Function GetTopLevelNode(ByRef ParentNode As WicTreeNode, ByRef SelectedNode As WicTreeNode) As WicTreeNode

        If ParentNode Is SelectedNode Then

            Return ParentNode
        End If


        For Each nd As WicTreeNode In ParentNode.Nodes
            Dim lastnode As WicTreeNode = GetTopLevelNode(nd, SelectedNode)
            If Not lastnode Is Nothing Then
                Return ParentNode
            End If
        Next

        Return Nothing
    End Function
End Class
