' Runs the event-log tree on the vendor events tab: adding events and follow-up activities, moving
' invoice-transaction follow-ups by drag and drop, deleting nodes, and deciding which buttons the
' selected node allows. A drag starts in ItemDrag, which filters the node and calls DoDragDrop.
' While the drag runs, DragOver sets the cursor effect and highlights the target. DragDrop removes
' the node, adds its occurrence under the target and saves the move through the vendor service
' agent. SetEventTreeButtonStates runs on each tree node change while the first tab is shown, and
' later rules in it override earlier ones. All handlers share mVendorInfo and the tvEventLog
' selection.
Option Explicit On 
Imports Wic
Imports wic.windows.vendor
Imports Wic.Vendor

Partial Public Class ctlEvents
    Inherits Wic.Windows.Vendor.ctlTabBase

    Private Sub btnAddEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEvent.Click
        Try
            ' LastNewNode is cleared first so that a node left over from an earlier add is not
            ' reselected when AddEvent creates nothing; the selection then stays where it was.
            tvEventLog.LastNewNode = Nothing
            AddEvent()
            tvEventLog.Focus()
            ' Check if the Node is added or not
            If tvEventLog.LastNewNode IsNot Nothing Then
                tvEventLog.SelectedNode = tvEventLog.LastNewNode
            End If
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub btnAddActivity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddActivity.Click
        Try
            ' Invoice summary nodes take no activities. If no node is selected, the property
            ' access throws and the Catch passes the error to HandleException.
            If tvEventLog.SelectedNode.NodeInfo.TreeNodeType = TreeNodeTypeEnum.InvoiceSummary Then
                Exit Sub
            End If
            ' As with adding an event, clearing LastNewNode lets the check below tell whether
            ' AddActivity actually created a node.
            tvEventLog.LastNewNode = Nothing
            AddActivity()
            tvEventLog.Focus()
            If tvEventLog.LastNewNode IsNot Nothing Then
                tvEventLog.SelectedNode = tvEventLog.LastNewNode
            End If
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub tvEventLog_TotalSanctionPointsCalculated(ByVal Total As Integer) Handles tvEventLog.TotalSanctionPointsChanged
        Try
            ' The Total passed by the tree is ignored; the label is recomputed from every vendor
            ' event through CalculateSanctionPoints.
            lblTotalSactionPoints.Text = CalculateSanctionPoints().ToString
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sums CumulativeSanctionPoints over the tree nodes that match each VendorEvent's EventId.
    ''' Events with no matching node add nothing. For example, three events where two have nodes
    ''' holding 5 and 3 points give 8.
    ''' </summary>
    Private Function CalculateSanctionPoints() As Integer
        ' udpates the total sanction points by looking at all the events for the selected contact period.
        ' we cannot use the tree because it only have events that have happen in the selected contract period.

        Dim TotalSanctionPoints As Integer = 0
        Dim LoopNode As WicTreeNode

        ' The loop runs over mVendorInfo.VendorEvents rather than the tree's own nodes, and each
        ' event is looked up in the tree by its id.
        For Each VE As VendorEvent In mVendorInfo.VendorEvents

            LoopNode = tvEventLog.GetANodeWithThisID(VE.EventId, False)

            If LoopNode IsNot Nothing Then
                TotalSanctionPoints += LoopNode.NodeInfo.CumulativeSanctionPoints
            End If

        Next

        Return TotalSanctionPoints
    End Function

    Private Sub tvEventLog_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvEventLog.DragDrop
        Try


            Dim TreeView As WicTreeView = CType(sender, WicTreeView)
            Dim DropPoint As Point = New Point(e.X, e.Y)
            ' DragEventArgs gives screen coordinates, so they are converted to tree client
            ' coordinates before GetNodeAt.
            DropPoint = TreeView.PointToClient(DropPoint)
            Dim DropNode As WicTreeNode = CType(TreeView.GetNodeAt(DropPoint), WicTreeNode)
            Dim DragNode As WicTreeNode = CType(e.Data.GetData(GetType(WicTreeNode)), WicTreeNode)
            ' The old parent is captured before the node is removed from the tree, so its id and
            ' IsEvent flag can still be sent to MoveFollowup afterwards.
            Dim OldParent As WicTreeNode = CType(DragNode.Parent, WicTreeNode)
            'wont allow it to be dropped on itself

            If DropNode.NodeInfo.NodeId = DragNode.NodeInfo.NodeId Then
                Return
            End If
            ' The same rule as in DragOver is checked again because the drop can land on a node
            ' other than the last one hovered.
            If Not NodeDropAllowed(DropNode, DragNode) Then
                Exit Sub
            End If

            'first remove from current location
            tvEventLog.DeleteNode(DragNode)

            ' The move rebuilds the node rather than reparenting it: DeleteNode takes it out, and
            ' AddOccurence adds its occurrence under the drop node's id. DragNode is still used
            ' afterwards to read the ids for MoveFollowup, which saves the new parent, the old
            ' parent and whether each is an event.
            With DragNode.NodeInfo
                tvEventLog.AddOccurence(.Occurence, DropNode.NodeInfo.NodeId)
                DropNode.ExpandAll()
                'this is necessary to get the find nodes to work properly
            End With
            'Save this duo now
            ServiceAgents.Instance.VendorServicesAgent().MoveFollowup(DragNode.NodeInfo.NodeId, DropNode.NodeInfo.NodeId, DropNode.NodeInfo.Occurence.IsEvent, OldParent.NodeInfo.NodeId, OldParent.NodeInfo.Occurence.IsEvent)
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Function NodeDropAllowed(ByVal NewParentNode As WicTreeNode, ByVal MovedNode As WicTreeNode) As Boolean

        ' Returns False only when the target is an invoice summary node, so any other node can
        ' accept the drop. DragOver and DragDrop both use it, so the cursor feedback and the
        ' actual move follow one rule.
        If NewParentNode.NodeInfo.TreeNodeType = TreeNodeTypeEnum.InvoiceSummary Then Return False


        'if we get this far the drop is allowed
        Return True

    End Function

    Private Sub tvEventLog_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvEventLog.DragOver
        Try


            Dim TreeView As WicTreeView = CType(sender, WicTreeView)
            ' The effect starts as None, so any failed check below leaves the no-drop cursor
            ' showing.
            e.Effect = DragDropEffects.None

            ' GetData gives Nothing when the dragged data is not a WicTreeNode, and such drags are
            ' never accepted.
            Dim DragNode As WicTreeNode = CType(e.Data.GetData(GetType(WicTreeNode)), WicTreeNode)

            If DragNode IsNot Nothing Then
                Dim DropPoint As Point = New Point(e.X, e.Y)
                DropPoint = TreeView.PointToClient(DropPoint)
                Dim DropNode As WicTreeNode = CType(TreeView.GetNodeAt(DropPoint), WicTreeNode)

                If DropNode IsNot Nothing Then
                    If DropNode.NodeInfo.NodeId <> DragNode.NodeInfo.NodeId Then
                        If NodeDropAllowed(DropNode, DragNode) Then
                            e.Effect = DragDropEffects.Copy
                            ' Selecting the hovered target highlights where the follow-up will
                            ' land.
                            TreeView.SelectedNode = DropNode
                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub tvEventLog_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles tvEventLog.ItemDrag
        Try


            ' this will not allow follow ups to be dragged between contract ranges
            If cboContractDateRange.SelectedValue = "All" Then

                ' Dragging is only set up when the contract date range is "All", because a
                ' filtered tree would let follow-ups move between ranges.
                Dim TreeView As WicTreeView = CType(sender, WicTreeView)
                TreeView.AllowDrop = True
                Dim DragNode As WicTreeNode = CType(e.Item, WicTreeNode)
                ' The dragged node is selected even when the filters below go on to refuse the
                ' drag.
                TreeView.SelectedNode = DragNode
                If DragNode IsNot Nothing Then
                    ' Events and invoice summaries cannot be dragged.
                    If DragNode.NodeInfo.TreeNodeType = TreeNodeTypeEnum.VendorEvent Or DragNode.NodeInfo.TreeNodeType = TreeNodeTypeEnum.InvoiceSummary Then
                        Return
                    End If

                    ' Only leaf nodes can be dragged, so a node never moves together with children
                    ' of its own.
                    If DragNode.Nodes.Count > 0 Then
                        Return
                    End If

                    If Not NodeDragAllowed(DragNode) Then
                        Return
                    End If
                    ' DoDragDrop does not return until the drag ends; DragOver and DragDrop run
                    ' while it is in progress.
                    TreeView.DoDragDrop(DragNode, DragDropEffects.Copy)


                End If
            Else
                Return
            End If
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Function NodeDragAllowed(ByVal node As WicTreeNode) As Boolean
        ' Only invoice transaction nodes can be dragged; any other TypeId returns False.
        If node.NodeInfo.TypeId = EventsTypeEnum.InvoiceTransaction Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub tvEventLog_WicNodeChanged(ByVal currentNode As Wic.Windows.Vendor.WicTreeNode) Handles tvEventLog.WicNodeChanged
        Try
            ' Button states are only refreshed while the first tab of tabEventLog is shown.
            If tabEventLog.SelectedIndex = 0 Then
                SetEventTreeButtonStates(currentNode)
            End If
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub 'tvEventLog_wicNodeChanged

    Private Sub SetEventTreeButtonStates(ByVal currentNode As WicTreeNode)
        ' The occurrence kind passed to IsValidForEvents defaults to Activity and becomes Event
        ' only for vendor event nodes.
        Dim OccType As VendorStatusEnum.VendorEventOrActivity = VendorStatusEnum.VendorEventOrActivity.Activity

        ' Add Event is enabled whatever node is selected, before LockAllButtons handles the case
        ' where no node is selected.
        btnAddEvent.Enabled = True
        If currentNode Is Nothing Then
            LockAllButtons()
            Return
        End If
        If currentNode.NodeInfo.TreeNodeType = TreeNodeTypeEnum.VendorEvent Then
            OccType = VendorStatusEnum.VendorEventOrActivity.Event
        End If
        ' Delete and Add Activity come from the node settings only when the vendor status permits
        ' this type, and never on the root node. Later type checks read tvEventLog.SelectedNode,
        ' while the settings come from currentNode.
        If VendorStatusEnum.IsValidForEvents(mVendorInfo.Vendor.CurrentStatus, tvEventLog.SelectedNode.NodeInfo.TypeId, OccType) AndAlso Not currentNode.IsRootNode Then
            btnDelete.Enabled = currentNode.NodeSettings.CanShowDelete
            btnAddActivity.Enabled = currentNode.NodeSettings.CanShowAddActivity
        Else
            btnAddActivity.Enabled = False
            btnDelete.Enabled = False
        End If


        btnDetails.Enabled = currentNode.NodeSettings.CanShowDetails
        btnEdit.Enabled = currentNode.NodeSettings.CanShowEdit
        ' For these two types with no direct AbuseOrNoncompliance child, Edit is turned on unless
        ' a child that is not a monitoring visit itself has such a child. For example, a
        ' monitoring visit whose child activity holds an abuse entry leaves Edit off.
        If tvEventLog.SelectedNode.NodeInfo.TypeId = EventsTypeEnum.CorrespondenceForDisqualificationEvent Or tvEventLog.SelectedNode.NodeInfo.TypeId = EventsTypeEnum.MonitoringVisit Then
            If Not tvEventLog.SelectedNode.HasChildWithTypeID(EventsTypeEnum.AbuseOrNoncompliance) Then
                btnEdit.Enabled = True
                For Each N As WicTreeNode In tvEventLog.SelectedNode.Nodes
                    If N.NodeInfo.TypeId <> EventsTypeEnum.MonitoringVisit Then
                        If N.HasChildWithTypeID(EventsTypeEnum.AbuseOrNoncompliance) Then
                            btnEdit.Enabled = False
                            Exit For
                        End If
                    End If
                Next
            End If
        End If
        ' A document review shows Details only when it has a NoteToFile child.
        If tvEventLog.SelectedNode.NodeInfo.TypeId = EventsTypeEnum.DocumentReview Then
            If Not tvEventLog.SelectedNode.HasChildWithTypeID(EventsTypeEnum.NoteToFile) Then
                btnDetails.Enabled = False
            End If
        End If
        If tvEventLog.SelectedNode.NodeInfo.TypeId = EventsTypeEnum.CustomEvent Then
            btnDetails.Enabled = False
            btnEdit.Enabled = False
            btnReassign.Enabled = False
        End If

        ' Inside this block, a NoteToFile activity under an event keeps Edit only when that event
        ' is a CorrespondenceForCureOrDefaultEvent with no DisbarmentProposalEvent child. Under
        ' any other event, Edit is switched off.
        If btnEdit.Enabled Then
            If tvEventLog.SelectedNode.NodeInfo.TreeNodeType = TreeNodeTypeEnum.VendorActivity Then
                If tvEventLog.SelectedNode.NodeInfo.TypeId = EventsTypeEnum.NoteToFile Then
                    Dim PNode As WicTreeNode = tvEventLog.SelectedNode.Parent
                    If tvEventLog.SelectedNode.ParentIsEvent Then
                        If PNode.NodeInfo.TypeId = EventsTypeEnum.CorrespondenceForCureOrDefaultEvent Then
                            For Each N As WicTreeNode In PNode.Nodes
                                If N.NodeInfo.TypeId = EventsTypeEnum.DisbarmentProposalEvent Then
                                    btnEdit.Enabled = False
                                    Exit For
                                End If
                            Next
                        Else
                            btnEdit.Enabled = False
                        End If
                    End If
                End If
            End If
            ' Type id 8 loses Delete here only when Edit is still enabled; the activity block
            ' further down disables Delete for it again.
            Select Case tvEventLog.SelectedNode.NodeInfo.TypeId
                Case 8
                    btnDelete.Enabled = False
            End Select
        End If

        If tvEventLog.SelectedNode.NodeInfo.TreeNodeType = TreeNodeTypeEnum.VendorActivity Then
            If tvEventLog.SelectedNode.NodeInfo.TypeId = EventsTypeEnum.ExtensionApprovalLetter Or tvEventLog.SelectedNode.NodeInfo.TypeId = EventsTypeEnum.ProposedCurePlan Then
                ' An extension approval letter or proposed cure plan activity cannot be deleted
                ' once it has follow-ups of its own.
                If currentNode.Nodes.Count > 0 Then
                    btnDelete.Enabled = False
                End If
            End If
        End If

        If tvEventLog.SelectedNode.NodeInfo.TreeNodeType = TreeNodeTypeEnum.VendorActivity Then
            Select Case tvEventLog.SelectedNode.NodeInfo.TypeId
                Case EventsTypeEnum.CureNotConfirmed
                    btnDelete.Enabled = False
                Case 8
                    'Delete is not allowed of the node.
                    btnDelete.Enabled = False
                Case EventsTypeEnum.InventoryAuditSecondVisitWithCurePeriod
                    btnEdit.Enabled = False
                    btnDelete.Enabled = False
                    btnDetails.Enabled = False
            End Select

            If tvEventLog.SelectedNode.NodeInfo.TypeId = EventsTypeEnum.InventoryAuditSecondVisitWithCurePeriod Then
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                btnDetails.Enabled = False
            End If
        End If

        If tvEventLog.SelectedNode.NodeInfo.TreeNodeType = TreeNodeTypeEnum.VendorEvent Then
            ' This applies to approval letter and audit events, and to any event while the vendor
            ' is an in-progress applicant. Edit survives only for an approval letter while the
            ' vendor is an applicant or in-progress applicant, or for an audit while the vendor is
            ' enrolled. Even then, a follow-up of type "74" or "6" turns it off. For example, an
            ' audit while the vendor is an applicant loses Edit.
            If tvEventLog.SelectedNode.NodeInfo.TypeId = EventsTypeEnum.ApprovalLetter Or tvEventLog.SelectedNode.NodeInfo.TypeId = EventsTypeEnum.Audit Or (mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.InProgressApplicant) Then
                If Not ((tvEventLog.SelectedNode.NodeInfo.TypeId = EventsTypeEnum.ApprovalLetter And (mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Applicant Or mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.InProgressApplicant)) Or (tvEventLog.SelectedNode.NodeInfo.TypeId = EventsTypeEnum.Audit And mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Enrolled)) Then
                    btnEdit.Enabled = False
                Else
                    btnEdit.Enabled = True
                    For Each N As Occurence In tvEventLog.SelectedOccurence.FollowupActivities
                        If N.Type = "74" Or N.Type = "6" Then
                            btnEdit.Enabled = False
                            Exit For
                        End If
                    Next
                End If
            End If
        End If

        'not allow edit if in probation and has disbarment
        If tvEventLog.SelectedNode.NodeInfo.TreeNodeType = TreeNodeTypeEnum.VendorActivity Then
            ' This can turn Edit back on for a note to file after the earlier checks turned it
            ' off, provided its parent event has no DisbarmentProposalEvent child.
            If tvEventLog.SelectedNode.NodeInfo.TypeId = EventsTypeEnum.NoteToFile Then
                If Not tvEventLog.SelectedNode.GetParentEventNode.HasChildWithTypeID(EventsTypeEnum.DisbarmentProposalEvent) Then
                    btnEdit.Enabled = True
                End If
            End If
        End If

        ' Reassign is taken from the node settings at this point, after the type checks above.
        btnReassign.Enabled = currentNode.NodeSettings.CanShowReassign
        ' do we have child nodes?
        If btnDelete.Enabled Then
            ' Delete survives only if no descendant carries a blocked type, as checked by
            ' AllowDeleteOfParent.
            btnDelete.Enabled = AllowDeleteOfParent(currentNode)
        End If
        If btnDelete.Enabled Then
            If tvEventLog.SelectedNode.NodeInfo.TypeId = EventsTypeEnum.NonComplianceBuy Then 'Non-compliance buy
                btnDelete.Enabled = False
            End If
        End If

        ' For vendors that are neither terminated nor disqualified, applicant withdrawal letters
        ' and probation activities get fixed button states that override all the rules above.
        If Not mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Terminated And Not mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Disqualified Then
            'these are only allowed to be edited if they are the latest event and also 
            'one can only insert events at the end (like stamp replacements)
            If tvEventLog.SelectedNode.NodeInfo.TreeNodeType = TreeNodeTypeEnum.VendorEvent AndAlso tvEventLog.SelectedNode.NodeInfo.TypeId = EventsTypeEnum.ApplicantWithdrawalLetter Then
                btnDelete.Enabled = True
                btnDetails.Enabled = True
                btnEdit.Enabled = True
                btnReassign.Enabled = False
                If tvEventLog.SelectedNode.HasChildWithTypeID(EventsTypeEnum.ApplicantWithdrawalLetter) Then
                    btnEdit.Enabled = False
                End If
                ' The recursive search looks through the whole subtree for a Probation activity;
                ' finding one blocks editing the withdrawal letter event.
                If tvEventLog.SelectedNode.HasChildWithTypeIDRecursive(EventsTypeEnum.Probation, tvEventLog.SelectedNode) Then btnEdit.Enabled = False
            End If

            If tvEventLog.SelectedNode.NodeInfo.TreeNodeType = TreeNodeTypeEnum.VendorActivity Then
                Select Case tvEventLog.SelectedNode.NodeInfo.TypeId
                    Case EventsTypeEnum.Probation
                        btnDelete.Enabled = False
                        btnDetails.Enabled = True
                        btnEdit.Enabled = True
                        btnReassign.Enabled = False
                    Case EventsTypeEnum.ApplicantWithdrawalLetter
                        btnDelete.Enabled = True
                        btnDetails.Enabled = True
                        btnEdit.Enabled = True
                        btnReassign.Enabled = False
                        If tvEventLog.SelectedNode.HasChildWithTypeID(EventsTypeEnum.ApplicantWithdrawalLetter) Then
                            btnEdit.Enabled = False
                        End If
                        If tvEventLog.SelectedNode.HasChildWithTypeIDRecursive(EventsTypeEnum.Probation, tvEventLog.SelectedNode) Then
                            btnEdit.Enabled = False
                            ' This test matches the node description text exactly.
                            If tvEventLog.SelectedNode.NodeInfo.Description = "Inventory Audit - Second Visit" Then
                                btnDelete.Enabled = False
                            End If
                        End If
                End Select
            End If
        End If


    End Sub 'SetEventTreeButtonStates

    ''' <summary>
    ''' Walks the node's subtree depth first and returns False as soon as any descendant has TypeId
    ''' CureNotConfirmed or 8. The node's own type is not checked, and a node with no children
    ''' returns True. For example, an event whose grandchild is CureNotConfirmed returns False
    ''' through the recursive call.
    ''' </summary>
    Private Function AllowDeleteOfParent(ByVal N As WicTreeNode) As Boolean

        'no children allow delete
        If N.Nodes.Count = 0 Then
        Else

            'walk all children. If any children type below are present then set CanShowDelete to false
            For Each Node As WicTreeNode In N.Nodes
                'check children
                If Node.Nodes.Count <> 0 Then
                    ' A False from a deeper level ends the whole walk at once.
                    If AllowDeleteOfParent(Node) = False Then Return False
                End If
                Select Case Node.NodeInfo.TypeId
                    Case EventsTypeEnum.CureNotConfirmed, 8
                        Return False
                End Select
            Next
        End If
        Return True
    End Function

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try
            Dim CurrentNodeInfo As WicNodeInformation = tvEventLog.SelectedNode.NodeInfo
            If CurrentNodeInfo.TreeNodeType = TreeNodeTypeEnum.InvoiceSummary Then
                Exit Sub
            End If
            ' The wait cursor is set before the early exits below; Exit Sub inside Try still runs
            ' the Finally block, which restores the cursor and refocuses the tree.
            Cursor = Cursors.WaitCursor
            If Not HasDeletePermission(tvEventLog.SelectedNode) Then
                Exit Sub
            End If
            ' Before confirming the delete, some occurrence types are refused with a message and
            ' leave the method without deleting anything.
            Select Case CurrentNodeInfo.Occurence.Type
                Case EventsTypeEnum.NonComplianceBuy
                    MsgBox("Compliance Buys may not be deleted. The benefit(s) must be voided.", MsgBoxStyle.Exclamation, "Vendor Folder")
                    Exit Sub
                ' For occurrence type 13, a parent of type 11 or 9 and a parent of type 52 each
                ' give their own message and block the delete. Any other parent falls through to
                ' the confirmation prompt.
                Case 13
                    'Check if user is trying to delete create a Violation Letter node by :
                    'Monitoring Visit/New vendor Event.
                    Select Case tvEventLog.SelectedNode.Parent.NodeInfo.Occurence.Type
                        Case 11, 9
                            MsgBox(String.Format("The violation was created by {0} {1}. You must edit or delete the {1} to remove the violation.", "a", "monitoring visit"), MsgBoxStyle.Exclamation, "Vendor Folder")
                            Exit Sub
                        Case 52
                            MsgBox(String.Format("The violation was created by {0} {1}. You must delete the {1} to remove the violation.", "a", "new vendor authorization"), MsgBoxStyle.Exclamation, "Vendor Folder")
                            Exit Sub
                    End Select
                ' Custom events follow the same parent-type rules as the case above, with messages
                ' about the abuse noted.
                Case EventsTypeEnum.CustomEvent
                    Select Case tvEventLog.SelectedNode.Parent.NodeInfo.Occurence.Type
                        Case 11, 9
                            MsgBox(String.Format("The abuse noted was created by {0} {1}. You must edit or delete the {1} to remove the abuse noted.", "a", "monitoring visit"), MsgBoxStyle.Exclamation, "Vendor Folder")
                            Exit Sub
                        Case 52
                            MsgBox(String.Format("The abuse noted was created by {0} {1}. You must delete the {1} to remove the abuse noted.", "a", "new vendor authorization"), MsgBoxStyle.Exclamation, "Vendor Folder")
                            Exit Sub
                    End Select
                Case EventsTypeEnum.VendorStampReplacementEvent
                    ' Today is midnight of the current date, so a stamp replacement created at any
                    ' time today passes this test, and one created yesterday is refused.
                    If CurrentNodeInfo.Occurence.CreateDate < Today Then
                        MsgBox("A Stamp Replacement can only be deleted on the day it is added.", MsgBoxStyle.Exclamation, "Vendor Folder")
                        Exit Sub
                    ElseIf Not IsNewestNode(EventsTypeEnum.VendorStampReplacementEvent, CType(tvEventLog.Nodes(0), WicTreeNode)) Then
                        MsgBox("The Stamp Replacement event cannot be deleted because the Stamp Number does not match the current Vendor Stamp Number. You cannot delete previous Stamp Replacement events. You must delete Stamp Replacement events in the reverse order in which they were created.", MsgBoxStyle.Exclamation, "Vendor Folder")
                        Exit Sub
                    End If
            End Select

            Dim S As String
            If CurrentNodeInfo.TreeNodeType = TreeNodeTypeEnum.VendorEvent Then
                ' The confirmation text comes from resource 10617 with two arguments. The second
                ' one names the node kind and adds " and all activities related to it" when the
                ' node has children.
                S = String.Format(ResourceManager.GetString(CType(10617, Int64)), "delete", "event" + If(tvEventLog.SelectedNode.Nodes.Count > 0, " and all activities related to it", ""))
            Else
                S = String.Format(ResourceManager.GetString(CType(10617, Int64)), "delete", "follow-up activity" + If(tvEventLog.SelectedNode.Nodes.Count > 0, " and all activities related to it", ""))
            End If

            ' DefaultButton2 makes No the default answer. The record is removed from the database
            ' before the tree node is removed.
            If MsgBox(S, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Vendor Folder") = MsgBoxResult.Yes Then
                ' Bug Fix Start
                ' Fix for the Defect #809
                ' If the current selected node has siblings then return the sibling node for the selection 
                ' First the node is deleted from the database and the nodelist is rebuilt
                DeleteSelectedNodeFromDatabase()


                ' now delete the node from the tree view
                Dim NodeSelected As TreeNode
                ' The node to select next is found before the tree node is removed: first the
                ' previous visible node, then the next visible one, and finally the parent.
                Dim prevNode As TreeNode = tvEventLog.SelectedNode.PrevVisibleNode

                NodeSelected = If(prevNode IsNot Nothing, prevNode, tvEventLog.SelectedNode.NextVisibleNode)

                ' Bug Fix
                ' Fix for the #Defect 1303
                ' It has be assigned to the Parent if the next visible node after deleting is "Nothing" 
                NodeSelected = If(NodeSelected IsNot Nothing, NodeSelected, tvEventLog.SelectedNode.Parent)

                ' Bug Fix End
                tvEventLog.DeleteSelectedNode()
                ' The chosen neighbour is selected after the removal, so selection does not fall
                ' to an arbitrary node.
                tvEventLog.SelectedNode = CType(NodeSelected, WicTreeNode)

                ' Other parts of the vendor folder are told that the event log changed.
                RaiseVendorInfoChanged(VendorInfoChangedEnum.EventLog, "")
            End If
        Catch ex As Exception

            HandleException(ex)
        Finally

            Cursor = Cursors.Default
            tvEventLog.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Returns False if any node in the subtree under N has an occurrence of EventType with a
    ''' larger OccurenceID than the selected node. For example, if the selected stamp replacement
    ''' has id 40 and another has id 55, it returns False. The selected node itself has an equal id,
    ''' so it never fails the test.
    ''' </summary>
    Private Function IsNewestNode(ByVal EventType As EventsTypeEnum, ByVal N As WicTreeNode) As Boolean
        Dim CurrentNodeInfo As WicNodeInformation = tvEventLog.SelectedNode.NodeInfo
        For Each Node As WicTreeNode In N.Nodes
            'check children
            If Node.Nodes.Count > 0 Then
                If IsNewestNode(EventType, Node) = False Then Return False
            End If
            Dim nInfo As WicNodeInformation = Node.NodeInfo
            ' Nodes without an occurrence are skipped, though their children were already searched
            ' above.
            If nInfo.Occurence IsNot Nothing Then
                If nInfo.Occurence.Type = EventType Then
                    If nInfo.Occurence.OccurenceID > CurrentNodeInfo.Occurence.OccurenceID Then Return False
                End If
            End If
        Next
        Return True
    End Function

    Private Sub cboContractDateRange_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboContractDateRange.SelectedIndexChanged
        Try
            Cursor = Cursors.WaitCursor
            ' The test uppercases the selected value, so "All" in any casing shows every node. Any
            ' other value is passed to ShowThisNodeOnly as the range to show.
            If cboContractDateRange.SelectedValue.toupper = "ALL" Then
                tvEventLog.ShowAllNodes()
            Else
                tvEventLog.ShowThisNodeOnly(CType(cboContractDateRange.SelectedValue, String))
            End If
            'selection chnaged this will show only the selected nodes
            If Not mTreeMode Then LoadEventTabs()

        Catch ex As Exception
            HandleException(ex)
        Finally

            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub TabEventLog_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabEventLog.SelectedIndexChanged
        Cursor = Cursors.WaitCursor
        Try
            ' The handler detaches itself while it works, so a tab selection change made while
            ' buttons or tabs are loading does not run it again. The Finally block reattaches it
            ' even when loading throws.
            RemoveHandler tabEventLog.SelectedIndexChanged, AddressOf TabEventLog_SelectedIndexChanged

            ' Button visibility is chosen by the name of the newly selected tab before its content
            ' is loaded.
            ShowOrHideButtons(CType(sender, TabControl).SelectedTab.Name)

            LoadEventTabs()
        Catch ex As Exception
            HandleException(ex)
        Finally
            AddHandler tabEventLog.SelectedIndexChanged, AddressOf TabEventLog_SelectedIndexChanged
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            ' Editing is left to EditActivityOrEvent; any error it raises goes to HandleException.
            EditActivityOrEvent()

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

End Class
