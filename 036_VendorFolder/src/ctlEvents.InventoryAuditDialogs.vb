' Opens the modal dialogs that this control uses for inventory audits, audit completion, returned
' signature pages, disqualification and cost containment verification, and builds chains of
' follow-up IDs. Each opener follows the same path: it checks the selected node of tvEventLog
' against the state of the tree, fills the dialog with occurrences and mVendorInfo, and shows it
' modally. On OK it writes the result back into tvEventLog and usually calls
' RaiseVendorInfoChanged. The inventory audit code relies on shared tree conventions: an audit is
' a type-53 node, a nested type-53 child whose text contains "Inventory Audit - Second Visit" is
' its second visit, and a type-54 child ends the audit. CheckForIncompleteAudit and the Add scan
' in OpenInventoryAuditDialog both read those conventions from tvEventLog.NodeIndex.
Imports WIC.Windows.Vendor
Imports WIC.Vendor
Imports Wic.Common
Imports WIC
Imports WIC.Windows
Imports WIC.Windows.Common
Imports WIC.Security
Imports Wt
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Shared.Security

Imports WIC.Vendor.Common

Imports VendorAlerts
Partial Public Class ctlEvents
    Inherits ctlTabBase

#Region "Declarations"

#End Region

#Region "Private Functions"

    ''' <summary>
    ''' Code that will open the Inventory Audit dialgue box.
    ''' </summary>
    ''' <param name="EorF">The event or followup object that will be pass into the object.</param>
    ''' <param name="formMode">The form mode that the followup activity will run in. (FormModeTypeEnum)</param>
    ''' <remarks></remarks>
    Private Sub OpenInventoryAuditDialog(ByVal EorF As Occurence, ByVal formMode As FormModeTypeEnum)

        ' The dialog is created before any validation, so every early exit has to dispose it:
        ' either directly or through the Finally block once the Try is entered.
        Dim inventoryAuditDialog As New frmInvAud
        Dim ErrorMessage As String = String.Empty
        ' SelectedItemType is the label of the item being opened and SelectedNodeType is the label
        ' of the node it is opened on; the Add validation below compares these two against the
        ' First and Second Visit labels.
        Dim SelectedItemType As String = SelectedItemDescription
        Dim SelectedNodeType As String = String.Empty

        ' This reads tvEventLog.SelectedNode directly, so a node must be selected before this
        ' method is called. A selected type-53 event node is labelled as the First Visit.
        If (tvEventLog.SelectedNode.NodeInfo.TypeId = 53 AndAlso _
                tvEventLog.SelectedNode.NodeInfo.Occurence.IsEvent = True) Then
            If Not (tvEventLog.SelectedNode.NodeInfo.Description = "Inventory Audit - First Visit") Then
                SelectedNodeType = "Inventory Audit - First Visit"
            Else
                SelectedNodeType = tvEventLog.SelectedNode.NodeInfo.Description
            End If
        Else
            SelectedNodeType = tvEventLog.SelectedNode.NodeInfo.Description
        End If

        Dim InvAuditPermission As Security.FeatureTypeEnum = Security.FeatureTypeEnum.InventoryAudit

        ' Check permissions
        Select Case True
            ' Select Case True takes only the first case that matches, so the highest access level
            ' is tested first. With full control, any mode other than Edit or View is turned into
            ' Add.
            Case ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.FullControl, InvAuditPermission)
                ' Has Full control, may Add and/or Edit
                If formMode <> FormModeTypeEnum.Edit And formMode <> FormModeTypeEnum.View Then
                    formMode = FormModeTypeEnum.Add
                End If
            ' Edit access allows Edit and View but rejects Add. The message is built from resource
            ' 5109D, formatted with the verb and the feature name.
            Case ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, InvAuditPermission)
                If formMode = FormModeTypeEnum.Add Then
                    Dim msg As String
                    msg = String.Format(ResourceManager.GetString(5109D), "add", "Inventory Audit")
                    RaiseBusinessException(msg, Nothing)
                End If
            ' View access rejects both Add and Edit, each with its own verb in the same resource
            ' message.
            Case ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, InvAuditPermission)
                ' View Only, cannot add or edit
                If formMode = FormModeTypeEnum.Add Then
                    Dim msg As String
                    msg = String.Format(ResourceManager.GetString(5109D), "add", "Inventory Audit")
                    RaiseBusinessException(msg, Nothing)
                End If
                If formMode = FormModeTypeEnum.Edit Then
                    Dim msg As String
                    msg = String.Format(ResourceManager.GetString(5109D), "edit", "Inventory Audit")
                    RaiseBusinessException(msg, Nothing)
                End If
            ' No Inventory Audit access at all is reported with the "view" verb.
            Case Else
                ' Deny All
                Dim msg As String
                msg = String.Format(ResourceManager.GetString(5109D), "view", "Inventory Audit")
                RaiseBusinessException(msg, Nothing)
        End Select

        ' The Add rules below only set ErrorMessage, and the last matching rule wins. A non-empty
        ' message disposes the dialog and stops before anything is shown.
        If formMode = FormModeTypeEnum.Add Then
            ' When adding onto an event, both labels end up as the First Visit label. An event can
            ' therefore only start a new first visit.
            If EorF.IsEvent = True Then

                If SelectedItemType <> "Inventory Audit - First Visit" Then
                    SelectedItemType = "Inventory Audit - First Visit"
                End If

                If (SelectedNodeType <> "Inventory Audit - First Visit") Then
                    SelectedNodeType = "Inventory Audit - First Visit"
                Else
                    SelectedNodeType = tvEventLog.SelectedNode.NodeInfo.Description
                End If
            Else
                ' The selected node has the same label as the item being added. A First Visit onto
                ' a First Visit is refused when the node has no type-54 descendant, or when
                ' CheckForIncompleteAudit finds no incomplete audit. A Second Visit onto a Second
                ' Visit is always refused.
                If SelectedNodeType = SelectedItemType Then

                    If SelectedItemType = "Inventory Audit - First Visit" Then
                        If Not tvEventLog.SelectedNode.HasChildWithTypeIDRecursive(54, tvEventLog.SelectedNode) Then
                            ErrorMessage = "An Inventory Audit - First Visit cannot be added until the ongoing inventory audit is completed."
                        ElseIf (Not CheckForIncompleteAudit()) Then
                            ErrorMessage = "An Inventory Audit - First Visit cannot be added to an Inventory Audit - First Visit."
                        End If
                    ElseIf SelectedItemType = "Inventory Audit - Second Visit" Then
                        ErrorMessage = "Only one Inventory Audit - Second Visit can only be added to an Inventory Audit - First Visit."
                    End If

                Else

                    ' On a type-53 event node, adding a First Visit is refused when no incomplete
                    ' audit exists anywhere in the tree.
                    If tvEventLog.SelectedNode.NodeInfo.TypeId = 53 AndAlso _
                            tvEventLog.SelectedNode.NodeInfo.Occurence.IsEvent = True Then
                        If SelectedItemType = "Inventory Audit - First Visit" AndAlso Not CheckForIncompleteAudit() Then
                            ErrorMessage = "An Inventory Audit - First Visit cannot be added to an Inventory Audit - First Visit."
                        End If
                    End If

                    ' A Second Visit on a First Visit is refused if a type-53 node already sits
                    ' below it.
                    If (SelectedNodeType = "Inventory Audit - First Visit" And SelectedItemType = "Inventory Audit - Second Visit") Then
                        If (tvEventLog.SelectedNode.HasChildWithTypeIDRecursive(53, tvEventLog.SelectedNode)) Then
                            ErrorMessage = "Only one Inventory Audit - Second Visit can only be added to an Inventory Audit - First Visit."
                        End If
                    End If

                    ' A First Visit on a Second Visit needs a type-54 descendant, otherwise it is
                    ' blocked as ongoing. Even with one, it is blocked when no incomplete audit is
                    ' found.
                    If (SelectedNodeType = "Inventory Audit - Second Visit" And SelectedItemType = "Inventory Audit - First Visit") Then
                        If Not tvEventLog.SelectedNode.HasChildWithTypeIDRecursive(54, tvEventLog.SelectedNode) Then
                            ErrorMessage = "An Inventory Audit - First Visit cannot be added until the ongoing inventory audit is completed."
                        ElseIf (Not CheckForIncompleteAudit()) Then
                            ErrorMessage = "An Inventory Audit - First Visit cannot be added to an Inventory Audit - Second Visit."
                        End If
                    End If

                    ' A Second Visit on any node not labelled First Visit is refused. This check
                    ' runs last, so its message replaces any set above.
                    If SelectedNodeType <> "Inventory Audit - First Visit" And SelectedItemType = "Inventory Audit - Second Visit" Then
                        ErrorMessage = "An Inventory Audit - Second Visit can only be added to an Inventory Audit - First Visit."
                    End If
                End If
            End If

            ' The message box is shown only after the dialog is disposed. The exit happens before
            ' the Try, so Finally does not run on this path.
            If ErrorMessage <> "" Then

                inventoryAuditDialog.Dispose()
                inventoryAuditDialog = Nothing
                If inventoryAuditDialog Is Nothing Then
                    MsgBox(ErrorMessage, MsgBoxStyle.Exclamation, "Vendor Folder")
                    Exit Sub
                End If

            End If
        End If

        ' From here on, ErrorMessage holds the text shown whenever the Add branch stops because of
        ' an audit that is still in progress.
        ErrorMessage = "An Inventory Audit - First Visit cannot be added until the ongoing inventory audit is completed."

        inventoryAuditDialog.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen

        Try

            Dim bAlreadySelected As Boolean = False

            ' The dialog starts with the selected node's occurrence as its first occurrence. Each
            ' mode below may replace it.
            inventoryAuditDialog.FormMode = formMode
            ' Assign the first occurence and then override later on if need be
            inventoryAuditDialog.FirstOccurence = tvEventLog.SelectedNode.NodeInfo.Occurence
            inventoryAuditDialog.VendorInfo = mVendorInfo

            ' Stage tells frmInvAud which visit it works on: 0 means only the first occurrence, 1
            ' means a second occurrence is attached. The same value decides how the result is
            ' stored after OK.
            Select Case formMode
                Case FormModeTypeEnum.View
                    inventoryAuditDialog.TitleBar = tvEventLog.SelectedNode.NodeInfo.Description
                    inventoryAuditDialog.Stage = 0 ' Init: Prevent uninitialized variable.
                    ' In View mode, a type-53 node under a type-53 parent is a second visit. Its
                    ' parent becomes the first occurrence, and the grandparent becomes the parent
                    ' occurrence unless the parent is an event.
                    Dim selTreeNode As WicTreeNode = tvEventLog.SelectedNode
                    If selTreeNode.NodeInfo.TypeId = 53 Then
                        If selTreeNode.Parent.NodeInfo.TypeId = 53 Then
                            inventoryAuditDialog.Stage = 1
                            inventoryAuditDialog.SecondOccurence = selTreeNode.NodeInfo.Occurence
                            inventoryAuditDialog.FirstOccurence = selTreeNode.Parent.NodeInfo.Occurence
                            If selTreeNode.Parent.NodeInfo.TreeNodeType <> TreeNodeTypeEnum.Event Then
                                inventoryAuditDialog.ParentOccurence = selTreeNode.Parent.Parent.NodeInfo.Occurence
                            End If
                        Else
                            If selTreeNode.NodeInfo.TreeNodeType <> TreeNodeTypeEnum.Event Then
                                inventoryAuditDialog.ParentOccurence = selTreeNode.Parent.NodeInfo.Occurence
                            End If

                            Dim secondInvAud As WicTreeNode
                            ' A first-visit node moves to stage 1 only when a type-53 child, its
                            ' second visit, exists below it.
                            secondInvAud = selTreeNode.GetChildWithTypeID(53)
                            If Not secondInvAud Is Nothing Then
                                ' WIC 1798 - Comment the following if any issues arise.
                                ' Stage increase only when a second visit is present.
                                inventoryAuditDialog.Stage = 1
                                inventoryAuditDialog.SecondOccurence = secondInvAud.NodeInfo.Occurence
                            End If
                        End If
                    Else
                        ' This exception is caught below and passed to HandleException, and
                        ' Finally disposes the dialog.
                        Throw New Exception("Not An InvAudit")
                    End If
                Case FormModeTypeEnum.Add
                    ' frmInvAud creates a new audit, and saves it with its occurrences, in its Edit mode.
                    inventoryAuditDialog.FormMode = FormModeTypeEnum.Edit
                    inventoryAuditDialog.TitleBar = SelectedItemType
                    inventoryAuditDialog.Stage = 0 ' Init: Prevent uninitialized variable.
                    Dim existingIncompleteTreeNode As WicTreeNode = Nothing
                    Dim bIncompleteFound As Boolean = False
                    Dim bOkToAddSVOverride As Boolean = False ' F-6 exception.

                    ' Check that there are no incomplete audits before adding a new Inventory Audit
                    Dim arrWicTreeNode As List(Of WicTreeNode)
                    ' Scans every entry list in NodeIndex and inspects the first node of each,
                    ' using the same rules as CheckForIncompleteAudit. Parent and first occurrence
                    ' are cleared at the start of each pass so that a stale value does not carry
                    ' over from an earlier node.
                    For Each arrWicTreeNode In tvEventLog.NodeIndex.Values
                        ' Reset the parent and the first occurences in case of changes (Infinite Loop Condition).
                        inventoryAuditDialog.ParentOccurence = Nothing
                        inventoryAuditDialog.FirstOccurence = Nothing

                        ' Loop through all the nodes that were found.
                        If (arrWicTreeNode IsNot Nothing) AndAlso (arrWicTreeNode.Count > 0) Then
                            ' Get the first occurence of the new occurence.
                            Dim firstOccOfTheNewOcc As WicTreeNode = arrWicTreeNode(0)

                            ' Check if its an inventory audit and then look for any incomplete audit.
                            If (firstOccOfTheNewOcc.NodeInfo.TypeId = 53) Then

                                ' Set the parent occurence (just in case).
                                inventoryAuditDialog.ParentOccurence = firstOccOfTheNewOcc.NodeInfo.Occurence

                                ' If audit does not exists, create new else edit the audit to which we are adding.
                                If (InStr(firstOccOfTheNewOcc.Text, "Inventory Audit - Second Visit") <= 0) Then

                                    ' Get the second of the first inv audit.
                                    Dim secondOccOfTheSecondAudit As WicTreeNode = firstOccOfTheNewOcc.GetChildWithTypeID(53)

                                    ' Evaluation for Second Visit only.
                                    ' we do not need to check for F-6 here.
                                    If (Not secondOccOfTheSecondAudit Is Nothing) Then
                                        ' A first visit that already has its second visit is not
                                        ' incomplete, so the scan moves on.
                                        Continue For
                                    Else
                                        ' set a flag so that we can allow a SV to be added.
                                        bOkToAddSVOverride = True

                                        ' set a reference to the tree node get the second occ and display that message.
                                        existingIncompleteTreeNode = firstOccOfTheNewOcc
                                        ' A first visit without a second visit is the open audit.
                                        ' The new item is prepared as its second visit at stage 1,
                                        ' and the scan ends.
                                        inventoryAuditDialog.Stage = 1

                                        inventoryAuditDialog.FirstOccurence = existingIncompleteTreeNode.NodeInfo.Occurence

                                        Exit For
                                    End If
                                Else
                                    ' check if a complete event is present
                                    Dim oTempNode As WicTreeNode = firstOccOfTheNewOcc.GetChildWithTypeID(54)
                                    ' A second visit without a type-54 child is still in progress.
                                    ' That node is selected and the dialog is disposed and
                                    ' cleared, which makes the check after the loop show
                                    ' ErrorMessage and exit.
                                    If (oTempNode Is Nothing) Then
                                        tvEventLog.SelectedNode = firstOccOfTheNewOcc
                                        inventoryAuditDialog.Dispose()
                                        inventoryAuditDialog = Nothing
                                        Exit For
                                    End If
                                End If
                            End If
                        End If
                    Next

                    ' Finally disposes only a non-Nothing dialog, and this one was already
                    ' disposed inside the loop.
                    If (inventoryAuditDialog Is Nothing) Then
                        MsgBox(ErrorMessage, MsgBoxStyle.Exclamation, "Vendor Folder")
                        Exit Sub
                    End If

                    ' Both branches set the same in-progress message that ErrorMessage already
                    ' holds from the earlier assignment.
                    If (bOkToAddSVOverride = True) Then
                        If (SelectedItemType = "Inventory Audit - First Visit") Then
                            ErrorMessage = "An Inventory Audit - First Visit cannot be added until the ongoing inventory audit is completed."
                        End If
                    Else
                        If (SelectedItemType = "Inventory Audit - Second Visit") Then
                            ErrorMessage = "An Inventory Audit - First Visit cannot be added until the ongoing inventory audit is completed."
                        End If
                    End If

                    ' This test passes only when the scan left all three values unset. A scan that
                    ' ended on a complete type-53 node keeps the ParentOccurence set at that node,
                    ' so this block is skipped.
                    If inventoryAuditDialog.FirstOccurence Is Nothing AndAlso inventoryAuditDialog.ParentOccurence Is Nothing AndAlso inventoryAuditDialog.Stage = 0 Then
                        If EorF.IsEvent = False Then
                            inventoryAuditDialog.ParentOccurence = tvEventLog.SelectedOccurence
                        End If

                        inventoryAuditDialog.FirstOccurence = EorF
                        inventoryAuditDialog.Stage = 0
                    End If

                    ' Adding onto an event while an audit is open is refused. The open first visit
                    ' is selected instead, and Finally disposes the dialog.
                    If EorF.IsEvent Then
                        If Not existingIncompleteTreeNode Is Nothing Then
                            MsgBox(ErrorMessage, MsgBoxStyle.Exclamation, "Vendor Folder")
                            tvEventLog.SelectedNode = existingIncompleteTreeNode
                            Exit Sub
                        Else
                            Dim iaEvent As Occurence = EorF
                            inventoryAuditDialog.FirstOccurence = iaEvent
                        End If
                    Else
                        ' For a follow-up, an open audit blocks the add only when it is not the
                        ' selected node. Adding on the open first visit itself falls through and
                        ' creates its second visit.
                        If Not existingIncompleteTreeNode Is Nothing AndAlso existingIncompleteTreeNode.NodeInfo.NodeId <> tvEventLog.SelectedNode.NodeInfo.NodeId Then
                            MsgBox(ErrorMessage, MsgBoxStyle.OkOnly, "Vendor Folder")
                            tvEventLog.SelectedNode = existingIncompleteTreeNode
                            Exit Sub
                        Else
                            ' The new follow-up becomes the first occurrence when the scan found
                            ' no open audit. Otherwise it becomes the second occurrence of the
                            ' first visit found by the scan.
                            Dim iaFollowup As Occurence = New FollowupActivity

                            If inventoryAuditDialog.FirstOccurence Is Nothing Then
                                inventoryAuditDialog.ParentOccurence = mSelectedParent
                                inventoryAuditDialog.FirstOccurence = iaFollowup
                            Else
                                ' If FirstOccurence is not nothing then set this second occurrence and continue.
                                inventoryAuditDialog.SecondOccurence = iaFollowup
                            End If

                            ' The new follow-up is stamped with the current time, the vendor and
                            ' type 53. Creator and user are taken from the signed-in staff member
                            ' only when they are blank.
                            iaFollowup.StartDate = Now
                            iaFollowup.VendorId = mVendorInfo.Vendor.VendorId
                            iaFollowup.Type = 53
                            If iaFollowup.CreateUserId = "" Then iaFollowup.CreateUserId = ApplicationManager.CurrentStaffMember.Identity.Name.Trim()
                            If iaFollowup.UserId = "" Then iaFollowup.UserId = ApplicationManager.CurrentStaffMember.Identity.Name.Trim()
                        End If

                    End If
                Case FormModeTypeEnum.Edit

                    inventoryAuditDialog.TitleBar = tvEventLog.SelectedNode.NodeInfo.Description
                    inventoryAuditDialog.Stage = 0 ' Init: Prevent uninitialized variable.
                    Dim invAudNode As WicTreeNode = tvEventLog.SelectedNode
                    ' Edit uses the same first-visit and second-visit layout as View, but it
                    ' refuses an audit that already has a type-54 child at the visit being edited.
                    If invAudNode.NodeInfo.TypeId = 53 Then

                        'get parent id 
                        If invAudNode.Parent.NodeInfo.TypeId = 53 Then

                            ' Editing a second visit also sets the parent node as the first
                            ' occurrence, unless a type-54 child marks it complete.
                            inventoryAuditDialog.Stage = 1

                            Dim compNode As WicTreeNode
                            compNode = invAudNode.GetChildWithTypeID(54)

                            If Not compNode Is Nothing Then
                                ' Clearing the reference makes the check below show the "completed
                                ' audit" message and leads to the exit before ShowDialog.
                                inventoryAuditDialog = Nothing
                            Else
                                inventoryAuditDialog.SecondOccurence = invAudNode.NodeInfo.Occurence
                                inventoryAuditDialog.FirstOccurence = invAudNode.Parent.NodeInfo.Occurence

                            End If

                        Else
                            Dim secndNode As WicTreeNode
                            ' On a first visit, the completion check moves to its second visit.
                            ' Without a second visit the audit stays at stage 0 and can still be
                            ' edited.
                            secndNode = invAudNode.GetChildWithTypeID(53)

                            If Not secndNode Is Nothing Then
                                ' WIC 1798 - Comment the following if any issues arise.

                                inventoryAuditDialog.Stage = 1

                                Dim trdNode As WicTreeNode
                                trdNode = secndNode.GetChildWithTypeID(54)

                                If Not trdNode Is Nothing Then
                                    inventoryAuditDialog = Nothing
                                Else
                                    inventoryAuditDialog.SecondOccurence = secndNode.NodeInfo.Occurence
                                End If
                            Else
                                inventoryAuditDialog.Stage = 0
                            End If

                        End If
                    Else
                        ' This exception is caught below and passed to HandleException.
                        Throw New Exception("Not An Inventory Audit")
                    End If

                    If inventoryAuditDialog Is Nothing Then
                        MsgBox("Unable to edit a completed audit.", MsgBoxStyle.Exclamation, "Vendor Folder")
                    End If

            End Select

            ' Every path that cleared the dialog has already shown its message, so this exit is
            ' silent.
            If inventoryAuditDialog Is Nothing Then
                Exit Sub
            Else
                If inventoryAuditDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    If formMode = FormModeTypeEnum.Add Then
                        ' Stage 0 stores a new first occurrence: an event goes to the tree root
                        ' through AddOccurence with Int32.MinValue, and a follow-up goes under the
                        ' selected node. Stage 1 adds the second occurrence under the selected
                        ' first visit and resyncs that first visit.
                        Select Case inventoryAuditDialog.Stage
                            Case 0
                                If inventoryAuditDialog.FirstOccurence.IsEvent Then
                                    tvEventLog.AddOccurence(inventoryAuditDialog.FirstOccurence, Int32.MinValue)
                                Else
                                    tvEventLog.AddFollowupToSelectedNode(inventoryAuditDialog.FirstOccurence)
                                End If
                                SelectAudit(inventoryAuditDialog.FirstOccurence, Nothing)
                            Case 1
                                'Add FirstOccurence, Edit SecondOccurence
                                tvEventLog.AddFollowupToSelectedNode(inventoryAuditDialog.SecondOccurence)
                                tvEventLog.SyncTreeToOccurence(inventoryAuditDialog.FirstOccurence)
                                SelectAudit(inventoryAuditDialog.FirstOccurence, inventoryAuditDialog.SecondOccurence)
                            Case Else
                        End Select

                    ElseIf formMode = FormModeTypeEnum.Edit Then
                        ' In Edit mode the tree is resynced from the first occurrence and the
                        ' audit is reselected. RaiseVendorInfoChanged is also called again below
                        ' for every mode except View.
                        tvEventLog.SyncTreeToOccurence(inventoryAuditDialog.FirstOccurence)
                        RaiseVendorInfoChanged(VendorInfoChangedEnum.Events, "") 'indicate that the vendor info has changed so it prompts the user for save 
                        SelectAudit(inventoryAuditDialog.FirstOccurence, inventoryAuditDialog.SecondOccurence)
                    End If
                    If formMode <> FormModeTypeEnum.View Then
                        RaiseVendorInfoChanged(VendorInfoChangedEnum.Events, "") ' indicate that the vendor info has changed so it prompts the user for save 
                    End If
                Else ' Dialogresult cancel
                    ' Even on cancel, Edit mode resyncs the tree from the first occurrence, flags
                    ' the vendor info as changed and reselects the audit.
                    If formMode = FormModeTypeEnum.Edit Then
                        tvEventLog.SyncTreeToOccurence(inventoryAuditDialog.FirstOccurence)
                        RaiseVendorInfoChanged(VendorInfoChangedEnum.Events, "") 'indicate that the vendor info has changed so it prompts the user for save 
                        SelectAudit(inventoryAuditDialog.FirstOccurence, inventoryAuditDialog.SecondOccurence)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Exceptions thrown after the Try begins are reported here rather than passed to the
            ' caller.
            HandleException(ex)
        Finally
            ' Finally skips the dispose when the dialog reference was cleared earlier.
            If Not inventoryAuditDialog Is Nothing Then
                inventoryAuditDialog.Dispose()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' If any inventory audit is incomplete, short-circuits and returns true.
    ''' </summary>
    Private Function CheckForIncompleteAudit() As Boolean
        ' NodeIndex maps to lists of nodes, and only the first node of each list is examined.
        ' Empty or Nothing lists are skipped.
        Dim arrWicTreeNode As List(Of WicTreeNode)
        For Each arrWicTreeNode In tvEventLog.NodeIndex.Values
            If (arrWicTreeNode IsNot Nothing) AndAlso (arrWicTreeNode.Count > 0) Then
                Dim firstOccOfInvAud As WicTreeNode = arrWicTreeNode(0)
                If (firstOccOfInvAud.NodeInfo.TypeId = 53) Then
                    ' A node whose text lacks the Second Visit label is treated as a first visit.
                    ' It counts as incomplete when it has no type-53 child, for example a lone
                    ' first visit with no second visit below it.
                    If (InStr(firstOccOfInvAud.Text, "Inventory Audit - Second Visit") <= 0) Then
                        Dim secondVisitOfInvAud As WicTreeNode = firstOccOfInvAud.GetChildWithTypeID(53)
                        If (Not secondVisitOfInvAud Is Nothing) Then
                            Continue For
                        Else
                            Return True
                        End If
                    Else
                        ' A second visit counts as incomplete when it has no type-54 child.
                        Dim oTempNode As WicTreeNode = firstOccOfInvAud.GetChildWithTypeID(54)
                        If oTempNode Is Nothing Then
                            Return True
                        End If
                    End If
                End If
            End If
        Next
        ' Returns False only when every type-53 entry passed both checks, or when the tree has no
        ' type-53 entries.
        Return False
    End Function


    ''' <summary>
    ''' Select the given audit in the tree.
    ''' </summary>
    Private Sub SelectAudit(FirstOccurence As Occurence, SecondOccurence As Occurence)
        ' A missing occurrence is looked up as ID -1, so only the occurrences that were given can
        ' be matched.
        Dim firstOccurenceID As Int32 = -1
        Dim secondOccurenceID As Int32 = -1
        If (Not FirstOccurence Is Nothing) Then firstOccurenceID = FirstOccurence.OccurenceID
        If (Not SecondOccurence Is Nothing) Then secondOccurenceID = SecondOccurence.OccurenceID


        Dim treeNodeforFirstOccurence As WicTreeNode = tvEventLog.GetANodeWithThisID(firstOccurenceID, True)
        Dim treeNodeforSecondOccurence As WicTreeNode = tvEventLog.GetANodeWithThisID(secondOccurenceID, True)

        ' The second occurrence wins when both are found, so after a stage-1 add the new second
        ' visit is selected. LastNewNode is cleared only when a node was actually selected.
        If treeNodeforSecondOccurence IsNot Nothing Then
            tvEventLog.SelectedNode = treeNodeforSecondOccurence
            tvEventLog.LastNewNode = Nothing
        ElseIf treeNodeforFirstOccurence IsNot Nothing Then
            tvEventLog.SelectedNode = treeNodeforFirstOccurence
            tvEventLog.LastNewNode = Nothing
        End If

        ' Focus returns to the tree whether or not a node was found.
        tvEventLog.Focus()

    End Sub


    ''' <summary>
    ''' Displays the Signature Page Returned dialog.
    ''' </summary>
    Private Sub ShowSignaturePage(ByVal FA As FollowupActivity, ByVal FormMode As Integer)

        Dim signaturePageDialog As New frmSignaturePageReturned

        Try
            ' In tree mode, any mode except View requires an existing follow-up activity of type
            ' 74. Otherwise the method exits, and Finally still disposes the dialog.
            If mTreeMode Then
                If FormMode <> FormModeTypeEnum.View Then
                    Dim isFATaskActivityExists As Boolean = False
                    isFATaskActivityExists = IsFollowupActivityExists(CStr(74))
                    If Not isFATaskActivityExists Then
                        MsgBox("You must first complete Contract Issued.", MsgBoxStyle.Exclamation, ParentForm.Text)
                        Exit Sub
                    End If
                End If
            End If

            ' Set up the basic input parameters
            signaturePageDialog.VendorId = mVendorInfo.Vendor.VendorId
            ' The integer mode is converted to FormModeTypeEnum for the dialog.
            signaturePageDialog.WizardMode = CType(FormMode, FormModeTypeEnum)
            ' The selected node's ID is passed to the dialog as a string.
            signaturePageDialog.Id = CType(tvEventLog.SelectedNode.NodeInfo.NodeId, String)

            ' Pass in the FollowupActivity object so the dialog contains everything it needs
            signaturePageDialog.FollowupActivity = FA
            ' IsEvent records whether the selected node is an event or a follow-up.
            If (tvEventLog.SelectedNode.NodeInfo.TreeNodeType = TreeNodeTypeEnum.Event) Then
                signaturePageDialog.IsEvent = True
            Else
                signaturePageDialog.IsEvent = False
            End If
            ' Always set the "project period" ContractStartDate/ContractEndDate
            signaturePageDialog.ContractStartDate = mVendorInfo.Vendor.ContractStartDate
            signaturePageDialog.ContractEndDate = mVendorInfo.Vendor.ContractEndDate

            If signaturePageDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' A FollowUpActivityId of 0 after OK means nothing is written to the vendor or the
                ' tree.
                If (signaturePageDialog.FollowupActivity.FollowUpActivityId <> 0) Then
                    ' Update the contract start date in the vendor information.  It is the start date of the contract period, not the start of the performance period.
                    mVendorInfo.Vendor.ContractStartDate = signaturePageDialog.ContractStartDate

                    ' CurrentStatus is set to "3" and the vendor is marked as currently enrolled.
                    mVendorInfo.Vendor.CurrentStatus = "3"
                    mVendorInfo.Vendor.IsCurrentlyEnrolled = True

                    ' A save happens only when these assignments actually changed vendor
                    ' properties.
                    If mVendorInfo.Vendor.PropertyValuesHaveChanged Then
                        Dim xmlStr As String = String.Empty
                        ' The XML is built before the child collections are cleared, so the saved
                        ' document still contains them. Only the in-memory object loses them, and
                        ' it is then replaced by the object returned from the service.
                        xmlStr = WIC.Common.Utilities.FromObjectToXML(mVendorInfo)
                        mVendorInfo.CorporateParent = Nothing
                        mVendorInfo.VendorAgencies = Nothing
                        mVendorInfo.VendorClinics = Nothing
                        mVendorInfo.VendorEvents = Nothing
                        mVendorInfo.VendorNotes = Nothing

                        ' Save the updated contract start date
                        Dim vendorInfoXML As String = ServiceAgents.ServiceInstance.VendorServices().SaveVendorInfo(xmlStr)
                        ' Transform the XML into a VendorInfo object
                        mVendorInfo = CType(WIC.Common.Utilities.FromXMLToObject(vendorInfoXML, mVendorInfo.GetType), VendorInfo)
                        ' The new VendorInfo is pushed to the vendor folder form three parents up.
                        ' The cast fails if the control is hosted elsewhere.
                        DirectCast(Parent.Parent.Parent, frmVendorFolder).VendorInfo = mVendorInfo
                    End If

                    ' Add a follow-up activity to tvEventLog tree - this makes sure it goes to the right event inside the tree
                    tvEventLog.AddFollowupToSelectedNode(signaturePageDialog.FollowupActivity)
                End If
            End If
        Catch ex As Exception
            ' Errors go back to the caller after Finally disposes the dialog, unlike the audit
            ' openers, which handle errors themselves.
            Throw
        Finally
            signaturePageDialog.Dispose()
        End Try

    End Sub


    ''' <summary>
    '''  Opens the Disqualification dialog box
    ''' </summary>
    ''' <param name="FA">The followupactivity objec to use</param>
    ''' <param name="mode">The form mode to open as</param>
    ''' <param name="CalledFromViolationAlert">Is the disqualification dialog called from view/edit page of 'Vendor Alert' </param>
    ''' <remarks></remarks>
    Public Sub OpenDisqualificationDialog(ByVal FA As FollowupActivity, ByVal mode As FormModeTypeEnum, Optional ByVal CalledFromViolationAlert As Boolean = False)

        ' The dialog is built from mVendorInfo and is disposed in Finally, after OpenGenericDialog
        ' returns.
        Dim dia As New frmDisqualification(mVendorInfo)

        Try
            If mode = FormModeTypeEnum.Add Then
                ' In Add mode, a non-zero pending-days rule pre-fills DaysDisqualified. A value
                ' outside the range of Short raises an OverflowException, which HandleException
                ' receives.
                Dim pendingDisqDays As Integer = BusinessRules.GetPendingDisqualificationDays
                If pendingDisqDays <> 0 Then
                    dia.DaysDisqualified = CType(pendingDisqDays, Short)
                End If
            End If
            ' OpenGenericDialog shows the dialog for this follow-up activity and mode with
            ' VendorInfoChangedEnum.None.
            OpenGenericDialog(FA, mode, dia, VendorInfoChangedEnum.None, True)

        Catch ex As Exception
            HandleException(ex)
        Finally
            dia.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Code that will open the Inventory Audit Complete dialgue box.
    ''' </summary>
    ''' <param name="EorF">The event or followup object that will be pass into the object.</param>
    ''' <param name="formMode">The form mode that the followup activity will run in. (FormModeTypeEnum)</param>
    ''' <remarks></remarks>
    Private Sub OpenInventoryAuditCompleteDialog(ByVal EorF As Occurence, ByVal formMode As FormModeTypeEnum)

        Dim SelectedNode As WicTreeNode
        SelectedNode = tvEventLog.SelectedNode

        If formMode = FormModeTypeEnum.Add Then
            ' An Add is accepted only on a node whose text contains the Second Visit label, and
            ' which is a type-53 node under a type-53 parent.
            If InStr(SelectedNode.Text, "Inventory Audit - Second Visit") <= 0 Then
                MsgBox("An Inventory Audit Complete can only be added to an Inventory Audit - Second Visit.", MsgBoxStyle.Exclamation, "Vendor Folder")
                Exit Sub
            End If
            If SelectedNode.NodeInfo.TypeId <> 53 OrElse SelectedNode.Parent.NodeInfo.TypeId <> 53 Then
                MsgBox("An Inventory Audit Complete can only be added to an Inventory Audit - Second Visit.", MsgBoxStyle.Exclamation, "Vendor Folder")
                Exit Sub
            End If

            ' Check for child nodes to prevent adding more than one complete. 
            ' Check that the parent node of the "Second visit" invetory audit also has child nodes. 
            '(1) all complete node can only exist within a "Second visit" audit,
            ' and (2) 'only one "Second visit" audit can exist within a parent audit. 
            If SelectedNode.HasChildWithTypeID(54) Then
                ' A second visit can hold only one type-54 child.
                MsgBox("Only one Inventory Audit Complete can be added to an Inventory Audit - Second Visit.", MsgBoxStyle.Exclamation, "Vendor Folder")
                Exit Sub
            End If
            ' A type-54 child on the parent first visit also blocks the add, so the audit can be
            ' completed only once.
            If SelectedNode.Parent.HasChildWithTypeID(54) Then
                MsgBox("An Inventory Audit Complete can only be added to an Inventory Audit - Second Visit.", MsgBoxStyle.Exclamation, "Vendor Folder")
                Exit Sub
            End If

        End If

        ' Set up dialog 
        Dim iac As New frmInvAud_Complete(mVendorInfo)
        ' In Add mode the selected node is the second visit. In other modes the selected node is
        ' the completion itself, so its parent supplies the second visit.
        If formMode = FormModeTypeEnum.Add Then
            ' SecondAuditEvent is the tree node selected always 
            iac.SecondAuditEvent = tvEventLog.SelectedOccurence
        Else
            iac.SecondAuditEvent = SelectedNode.Parent.NodeInfo.Occurence
        End If

        ' OpenGenericDialog shows the completion dialog for this occurrence and mode with
        ' VendorInfoChangedEnum.Unknown.
        OpenGenericDialog(EorF, formMode, iac, VendorInfoChangedEnum.Unknown, False)

    End Sub


    ''' <summary>
    ''' Opens the Cost Containment Verification dialog 
    ''' </summary>
    ''' <param name="FA">The FollowupActivity object to send in as reference</param>
    ''' <param name="mode">What mode is the diaglog opened? Ex: Add, Edit, Delete, etc...</param>
    ''' <remarks></remarks>
    Private Sub OpenCostContainmentVerificationDialog(ByVal FA As FollowupActivity, ByVal mode As FormModeTypeEnum)
        Dim diag As New frmCostContainmentVerification(mVendorInfo)
        Try
            ' The dialog works on the same FollowupActivity object that was passed in.
            diag.Mode = mode
            diag.Occurence = FA
            If diag.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                If mode = FormModeTypeEnum.Add Then
                    ' With Send Letter checked, the result is added through AddOccurence under
                    ' diag.ParentId; otherwise it goes under the selected node. A denial
                    ' additionally opens the Letter Sent dialog in Add mode with the original FA.
                    If diag.chkSendLetter.Checked Then
                        tvEventLog.AddOccurence(diag.Occurence, diag.ParentId)
                        If diag.Denied Then
                            OpenLetterSentDialog(FA, FormModeTypeEnum.Add)
                        End If
                    Else
                        tvEventLog.AddFollowupToSelectedNode(diag.Occurence)
                    End If
                End If
                ' Any mode except View flags the vendor info as changed after OK, including edits
                ' that added nothing to the tree.
                If mode <> FormModeTypeEnum.View Then
                    RaiseVendorInfoChanged(VendorInfoChangedEnum.Events, "")
                End If
            End If
        Catch ex As Exception
            ' Errors are passed back to the caller after Finally disposes the dialog.
            Throw
        Finally
            diag.Dispose()
            diag = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Returns a comma delimited list of followup IDs associated with the given node.
    ''' </summary>
    Private Function GetFollowupIds(ByVal node As WicTreeNode, ByRef followupIds As String) As String
        ' Walks up from the node, stopping at the first event node, at a root node, or at a node
        ' with no parent. The ID of each follow-up node passed on the way is prepended.
        If node.Parent Is Nothing Then
            GetFollowupIds = ""
        ElseIf node.NodeInfo.TreeNodeType <> TreeNodeTypeEnum.Event And node.NodeInfo.TreeNodeType <> TreeNodeTypeEnum.Root Then
            ' VB string comparison treats Nothing as equal to String.Empty, so an unset
            ' accumulator starts the list without a leading comma.
            If followupIds <> String.Empty Then
                followupIds = node.NodeInfo.NodeId & "," & followupIds
            Else
                followupIds = CStr(node.NodeInfo.NodeId)
            End If
            ' The ByRef string carries the result, and the return value of the recursive call is
            ' not used. For example, follow-up 12 under follow-up 7 under an event gives "12",
            ' then "7,12".
            GetFollowupIds(node.Parent, followupIds)
        End If
        ' The result is the accumulated string in ancestor-first order. A node with no parent
        ' leaves it as it was passed in.
        GetFollowupIds = followupIds
    End Function

#End Region

End Class
