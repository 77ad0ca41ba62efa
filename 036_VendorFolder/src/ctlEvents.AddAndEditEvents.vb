Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.Windows.Forms.ControlExtenders
Imports WIC.Common.ResourceManager
Imports WIC.Common.HelpIntegration
Imports WIC.Shared.Security.ApplicationManager
Imports WIC.Security
Imports WIC.Vendor

''' <summary>
''' Events Tab within the Vendor Management Screen
''' </summary>
''' <remarks></remarks>
Partial Public Class ctlEvents
    Inherits WIC.Windows.Vendor.ctlTabBase

#Region " Private Constants & Variables "

#End Region

#Region " Controls "
#End Region

    Private Sub btnReassign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReassign.Click
        Dim oReassign As WIC.Windows.Vendor.frmReassignment = Nothing
        Try
            If Not HasReassignPermission(tvEventLog.SelectedNode) Then
                Exit Sub
            End If
            ' The dialog is given the selected node's own tree icon, cast to Bitmap, and its
            ' occurrence. The permission check above has already returned for a denied user.
            oReassign = New WIC.Windows.Vendor.frmReassignment(CType(tvEventLog.ImageList.Images(CType(tvEventLog.SelectedNode, WIC.Windows.Vendor.WicTreeNode).ImageIndex), Bitmap), tvEventLog.SelectedNode.NodeInfo.Occurence)
            If oReassign.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The next node to select is picked before the delete: the previous visible node,
                ' else the next visible node, else the parent. If all three are Nothing, the tree
                ' is left with no selection.
                Dim oNextSelectedNode As TreeNode = CType(tvEventLog.SelectedNode, WIC.Windows.Vendor.WicTreeNode).PrevVisibleNode
                oNextSelectedNode = If(oNextSelectedNode IsNot Nothing, oNextSelectedNode, CType(tvEventLog.SelectedNode, WIC.Windows.Vendor.WicTreeNode).NextVisibleNode)
                oNextSelectedNode = If(oNextSelectedNode IsNot Nothing, oNextSelectedNode, tvEventLog.SelectedNode.Parent)

                ' The reassigned entry no longer belongs to this vendor's tree, so it is removed
                ' locally instead of reloading from the service.
                tvEventLog.DeleteSelectedNode()
                tvEventLog.SelectedNode = CType(oNextSelectedNode, WIC.Windows.Vendor.WicTreeNode)

                tvEventLog.Focus()
                ' Listeners are told about the reassignment as an EventDeleted change, with an
                ' empty detail string.
                RaiseVendorInfoChanged(VendorInfoChangedEnum.EventDeleted, "")
            Else
                tvEventLog.Focus()
            End If
        Catch ex As Exception
            HandleException(ex)
        Finally
            If oReassign IsNot Nothing Then
                oReassign.Dispose()
                oReassign = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' ReloadTree
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ReloadTree()
        ' The loader is given the current mVendorInfo.VendorEvents on every reload. Callers fetch
        ' fresh events from the service first. Initialize must already have created the loader.
        mVendorTreeLoader.VendorEvents = mVendorInfo.VendorEvents
        mVendorTreeLoader.Load()
    End Sub


    ''' <summary>
    ''' This method will load the vendor tree, buttons, initialize the form
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Initialize()
        Dim oImageList As ImageList
        Dim strActiveTab As String      'Record which tab is selected

        HelpProvider1.HelpNamespace = String.Concat(AppDomain.CurrentDomain.BaseDirectory, GetHelpPath(MainExecutableEnum.Action, MainExecutableModeEnum.Standard))
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, CType(MajorFunctionTypeEnum.VendorManagement, String))
        ' The user ID is trimmed before it is handed to the tree.
        Me.tvEventLog.CurrentUserId = CurrentStaffMember.Identity.Name.Trim()

        ' Load the Event and Activity Tree
        mVendorTreeLoader = New WIC.Windows.Vendor.VendorTreeLoader(tvEventLog, cboContractDateRange, mVendorInfo.Vendor.VendorId, mVendorInfo.VendorEvents)
        ' The loader fills both the tree and the contract date range combo for this vendor.
        mVendorTreeLoader.Load()

        ' Make icons available to events and followup activities
        mFrmEvents.LoadIcons()
        mFrmFollowupActivities.LoadIcons()

        oImageList = New ImageList
        oImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Referral))
        ' The single Referral icon sits at state index 0. PopulateApplicationTab uses it to mark
        ' steps.
        tvApplicationLog.StateImageList = oImageList

        'Events Tab sorting
        SortInitTabPages()

        'Disable button if node is null
        If tvEventLog.SelectedNode Is Nothing Then
            ' Add Event stays disabled until a tree node is selected.
            btnAddEvent.Enabled = False
        Else
            btnAddEvent.Enabled = True
        End If

        'Set focus to the event log tree view control
        tvEventLog.Focus()
        ' Focus is given last to the combo, so the combo keeps it.
        cboContractDateRange.Focus()

        'Show or Hide button based on Tab name 
        strActiveTab = ""
        ' The tab is matched by its caption and mapped to a page name, because ShowOrHideButtons
        ' compares names. Any other tab maps to an empty name.
        If tabEventLog.SelectedTab.Text = "All" Then
            strActiveTab = "tbAll"
        ElseIf tabEventLog.SelectedTab.Text = "Application" Then
            strActiveTab = "tbApplication"
        Else
            strActiveTab = ""
        End If
        ShowOrHideButtons(strActiveTab)

    End Sub

    ''' <summary>
    ''' Method to Sort the Tabs alphabetically
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SortInitTabPages()

        Try
            ' The handler is detached while the pages are cleared and re-added, so LoadEventTabs
            ' does not run for each intermediate selection. The Finally block reattaches it even
            ' if the rebuild throws.
            RemoveHandler tabEventLog.SelectedIndexChanged, AddressOf TabEventLog_SelectedIndexChanged

            ' The map is rebuilt on every call. Without clearing it, Add would throw on a page
            ' that is already a key.
            dicTabPagesCET.Clear()
            Dim listTabPages As List(Of TabPage) = New List(Of TabPage)
            Dim objtab As TabPage
            For Each objtab In tabEventLog.TabPages
                listTabPages.Add(objtab)
            Next

            tabEventLog.TabPages.Clear()

            ' Pages are ordered by their display text using the default string comparer, so the
            ' order follows the shown captions, not the control names.
            listTabPages = (From tab In listTabPages _
                            Order By tab.Text _
                            Select tab).ToList()

            For Each objtab In listTabPages
                tabEventLog.TabPages.Add(objtab)
            Next

            ' Removing and re-adding Other Activities always puts it last, whatever its caption.
            tabEventLog.TabPages.Remove(tbOtherActivities)
            tabEventLog.TabPages.Add(tbOtherActivities)

            For Each current As TabPage In tabEventLog.TabPages
                For Each objCtrl As Control In current.Controls
                    ' The match is on the simple type name. Only the first ctlEventsTab on a page
                    ' is mapped, and pages without one get no entry.
                    If objCtrl.GetType().Name = GetType(ctlEventsTab).Name Then
                        Dim objCtlEventsTab As ctlEventsTab = CType(objCtrl, ctlEventsTab)
                        dicTabPagesCET.Add(current, objCtlEventsTab)
                        ' The tab shares the tree's image list, so the same type icons appear on
                        ' both.
                        objCtlEventsTab.IList = tvEventLog.ImageList
                        Exit For
                    End If
                Next
            Next
        Finally
            AddHandler tabEventLog.SelectedIndexChanged, AddressOf TabEventLog_SelectedIndexChanged
        End Try
    End Sub


    ''' <summary>
    ''' This method adds a new event
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AddEvent()
        Dim newEvent As VendorEvent
        Dim strStatus As String

        Me.Cursor = Cursors.WaitCursor
        Try
            ' The parent's icon is cloned so the dialog holds its own copy. Without a parent form
            ' or icon, the dialog keeps its current icon.
            mFrmEvents.Icon = If(ParentForm IsNot Nothing AndAlso ParentForm.Icon IsNot Nothing, DirectCast(ParentForm.Icon.Clone, Icon), mFrmEvents.Icon)
            mFrmEvents.InitializeInterface()
            If mFrmEvents.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Get Event Description (this line had to be moved because sometimes the value was incorrect)
                SelectedItemDescription = mFrmEvents.SelectedItemDescription
                ' Need to handle the case where the vendor is not in an acceptable status;
                ' only some event types are allowed
                If Not VendorStatusEnum.IsValidForEvents(mVendorInfo.Vendor.CurrentStatus) Then
                    ' When the vendor's status is not valid for events, only types 1, 12 and 8 are
                    ' accepted. The dialog already returned OK, but the event is dropped without
                    ' saving.
                    If Not (mFrmEvents.VendorEvent.Type.Equals(1) Or mFrmEvents.VendorEvent.Type.Equals(12) Or mFrmEvents.VendorEvent.Type.Equals(8)) Then
                        ' The user added an event that is not allowed for this vendor status.
                        ' Force the user to reselect a different event.
                        If mVendorInfo.Vendor.CurrentStatus = String.Empty Then
                            strStatus = PENDINGDISQUALIFIEDSTATUS   'static - no translation available
                        Else
                            strStatus = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VendorStatusTypes, mVendorInfo.Vendor.CurrentStatus, False)
                        End If
                        ' The placeholder in the resource message is replaced by the status text.
                        ' Exit Sub still runs the Finally block, so the cursor is restored.
                        MsgBox(ResourceManager.GetString(10561).Replace("{Control Label}", strStatus), MsgBoxStyle.Exclamation, "Events")
                        Exit Sub
                    End If
                Else
                    ' This check runs only when the status is valid for events. Type 7 is then
                    ' refused for an Applicant vendor.
                    If (mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Applicant And mFrmEvents.VendorEvent.Type.Equals(7)) Then
                        ' The user added a Renewals event for an Applicant.
                        ' Force the user to reselect a different event.
                        MsgBox("Renewals can only be added to an Enrolled Vendor.", MsgBoxStyle.Exclamation, "Event")
                        Exit Sub
                    End If
                End If
                ' Add a new event
                newEvent = mFrmEvents.VendorEvent
                ' The action date of a new event starts equal to its start date.
                newEvent.ActionDate = newEvent.StartDate
                newEvent.VendorId = mVendorInfo.Vendor.VendorId
                OpenDialog(newEvent, WIC.Windows.Common.FormModeTypeEnum.Add, mSelectedOccurence, mSelectedParentEvent)
                ' Only types 11 and 52 trigger the violation check and a full refresh of the
                ' vendor's events from the service.
                Select Case newEvent.Type
                    Case 11, 52
                        CheckViolationAlert()
                        Dim PrevParentOccurenceId As Integer
                        ' The occurrence ID is kept before the reload so the same entry can be
                        ' found again by ID in the rebuilt tree. A node reference would not
                        ' survive the reload.
                        PrevParentOccurenceId = mSelectedOccurenceID
                        mVendorInfo.VendorEvents = WIC.ServiceAgents.Instance.VendorServicesAgent.GetVendorEvents(mVendorInfo.Vendor.VendorId)
                        ReloadTree()
                        tvEventLog.SelectedNode = tvEventLog.GetANodeWithThisID(PrevParentOccurenceId, True)
                        tvEventLog.ExpandAndShow(PrevParentOccurenceId)
                        SetEventTreeButtonStates(tvEventLog.SelectedNode)
                        'Set focus to the event log tree view control
                        tvEventLog.Focus()
                End Select
            End If
        Catch ex As Exception
            HandleException(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' This method adds a new activity
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AddActivity()
        Dim newActivity As FollowupActivity
        Dim pNode As WIC.Windows.Vendor.WicTreeNode
        Dim PrevParentOccurenceId As Integer

        Me.Cursor = Cursors.WaitCursor
        Try
            mFrmFollowupActivities.Icon = If(ParentForm IsNot Nothing AndAlso ParentForm.Icon IsNot Nothing, DirectCast(ParentForm.Icon.Clone, Icon), mFrmFollowupActivities.Icon)
            mFrmFollowupActivities.InitializeInterface()
            mFrmFollowupActivities.SelectedTreeNode = tvEventLog.SelectedNode
            If mFrmFollowupActivities.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' Add a new activity
                newActivity = mFrmFollowupActivities.FollowupActivity
                ' If the parent is the root node, the user just added a vendor-level activity.
                ' Otherwise, the user added an event-level activity 
                newActivity.VendorId = mVendorInfo.Vendor.VendorId
                ' A node must be selected here. Otherwise the exception is caught and passed to
                ' HandleException.
                newActivity.ParentID = tvEventLog.SelectedNode.NodeInfo.NodeId
                newActivity.ParentIsAnEvent = tvEventLog.SelectedNode.NodeInfo.TreeNodeType = WIC.Windows.Vendor.TreeNodeTypeEnum.event  'If the user clicks on event icon
                SelectedItemDescription = mFrmFollowupActivities.SelectedItemDescription
                ' For a Disqualified or Terminated vendor, type 37 is the only activity accepted.
                ' The type 37 check below also refuses it for every other status. The checks run
                ' in order, and the first failure discards the activity.
                Select Case mVendorInfo.Vendor.CurrentStatus
                    Case VendorStatusEnum.Disqualified, VendorStatusEnum.Terminated
                        If newActivity.Type <> 37 Then  ' Only this activity is allowed for a terminated or disqualified vendor.
                            MsgBox("The selected activity cannot be logged for a terminated or disqualified vendor.", MsgBoxStyle.Exclamation, "Follow-up Activities")
                            Exit Sub
                        End If
                End Select
                'Check to see if the Finish Compliance Investigation is in the selected node's collection of children.  
                'If so give an error message. 
                If newActivity.Type = 69 Then
                    ' Only the direct children of the selected node are searched for an existing
                    ' type 69.
                    For Each pNode In tvEventLog.SelectedNode.Nodes
                        'If the selected event already has 1 Finish Compliance Investigation then throw message
                        If pNode.NodeInfo.TypeId = 69 Then
                            MsgBox("Finish Compliance Investigation can not be added to a completed Compliance Investigation.", MsgBoxStyle.Exclamation, "Follow-up Activities")
                            Exit Sub
                        End If
                    Next
                End If
                ' Compliance Buy Returned activity placement depends on the ComplianceBuyEBT business rule.
                If newActivity.Type = 5 Then
                    ' With the rule on, the parent must be a non-event node of type 4. With it
                    ' off, an event parent must be type 68, and a non-event parent is accepted.
                    If WIC.LocalCache.BusinessRules.ComplianceBuyEBT() Then
                        If newActivity.ParentIsAnEvent OrElse tvEventLog.SelectedNode.NodeInfo.TypeId <> 4 Then
                            MsgBox("Compliance Buy Returned can only be added to a Compliance Buy Activity.", MsgBoxStyle.Exclamation, "Follow-up Activities")
                            Exit Sub
                        End If
                    ElseIf newActivity.ParentIsAnEvent And tvEventLog.SelectedNode.NodeInfo.TypeId <> 68 Then
                        MsgBox("Compliance Buy Returned can only be added to a Compliance Investigation.", MsgBoxStyle.Exclamation, "Follow-up Activities")
                        Exit Sub
                    End If
                End If
                ' Contract Issued activity is only valid for Applicant vendors, in which case the parent 
                ' must either be an Applicant event or the vendor node.
                If newActivity.Type = 74 Then
                    ' An event parent must be type 1 or 7. A non-event parent passes this check.
                    If newActivity.ParentIsAnEvent And tvEventLog.SelectedNode.NodeInfo.TypeId <> 1 And tvEventLog.SelectedNode.NodeInfo.TypeId <> 7 Then
                        MsgBox("Contract Issued can only be added to an Applicant.", MsgBoxStyle.Exclamation, "Follow-up Activities")
                        Exit Sub
                    End If
                End If
                ' Returned Stamp activity is only valid for Disqualified or Terminated vendors.
                If newActivity.Type = 37 Then
                    Select Case mVendorInfo.Vendor.CurrentStatus
                        Case VendorStatusEnum.Disqualified, VendorStatusEnum.Terminated
                        Case Else
                            MsgBox("A vendor must be in disqualified or terminated status to return a stamp.", MsgBoxStyle.Exclamation, "Follow-up Activities")
                            Exit Sub
                    End Select
                End If
                ' A Disqualification activity cannot be added to a vendor already in Disqualified status.
                If newActivity.Type = 25 Then
                    Select Case mVendorInfo.Vendor.CurrentStatus
                        Case VendorStatusEnum.Disqualified
                            MsgBox("A disqualification may not be logged for a vendor already in disqualified status.", MsgBoxStyle.Exclamation, "Follow-up Activities")
                            Exit Sub
                    End Select
                End If
                ' A Termination activity cannot be added to a vendor already in Terminated status.
                If newActivity.Type = 8 Then
                    Select Case mVendorInfo.Vendor.CurrentStatus
                        Case VendorStatusEnum.Terminated
                            MsgBox("A termination may not be logged for a vendor already in terminated status.", MsgBoxStyle.Exclamation, "Follow-up Activities")
                            Exit Sub
                    End Select
                End If
                ' The activity is opened for saving only after every rule above has passed.
                OpenDialog(newActivity, WIC.Windows.Common.FormModeTypeEnum.Add, mSelectedOccurence, mSelectedParentEvent)
                Select Case newActivity.Type
                    ' Types 5, 9, 13 and 14 trigger the violation check, but only type 9 reloads
                    ' the tree.
                    Case 5, 9, 13, 14
                        CheckViolationAlert()
                        If newActivity.Type = 9 Then

                            PrevParentOccurenceId = mSelectedOccurenceID
                            mVendorInfo.VendorEvents = WIC.ServiceAgents.Instance.VendorServicesAgent.GetVendorEvents(mVendorInfo.Vendor.VendorId)
                            ReloadTree()
                            tvEventLog.SelectedNode = tvEventLog.GetANodeWithThisID(PrevParentOccurenceId, True)
                            tvEventLog.ExpandAndShow(PrevParentOccurenceId)
                            SetEventTreeButtonStates(tvEventLog.SelectedNode)
                            'Set focus to the event log tree view control
                            tvEventLog.Focus()
                        End If
                End Select
            End If
        Catch ex As Exception
            HandleException(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' This methods performs editing of the events and activities
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub EditActivityOrEvent()
        Dim oCheckVendorEventPermissions As WIC.Windows.Vendor.CheckVendorEventPermissions
        Dim TypeId As Integer
        Dim PrevParentOccurenceId As Integer
        Dim PrevToBeEditedOccurenceID As Integer

        Me.Cursor = Cursors.WaitCursor
        Try
            ' Permission is checked against the selected node's type and node kind at edit level
            ' before any dialog opens.
            oCheckVendorEventPermissions = New WIC.Windows.Vendor.CheckVendorEventPermissions(Me.tvEventLog.SelectedNode.NodeInfo.TypeId, AccessLevelTypeEnum.edit, Me.tvEventLog.SelectedNode.NodeInfo.TreeNodeType, "Edit", Me.ParentForm.Text)
            If Not oCheckVendorEventPermissions.CheckPermission() Then Exit Sub

            OpenDialog(tvEventLog.SelectedOccurence, WIC.Windows.Common.FormModeTypeEnum.Edit, mSelectedParent, mSelectedParentEvent)

            ' The type used below is read after the dialog closes, not taken from the node.
            TypeId = mSelectedOType
            Select Case TypeId
                Case 5, 11, 9, 52
                    ' Unlike the add paths, the edited occurrence itself is reselected after the
                    ' reload, not its parent.
                    PrevToBeEditedOccurenceID = tvEventLog.SelectedOccurence.OccurenceID
                    CheckViolationAlert()

                    If TypeId = 5 Then
                        mVendorInfo.VendorEvents = WIC.ServiceAgents.Instance.VendorServicesAgent.GetVendorEvents(mVendorInfo.Vendor.VendorId)
                        ReloadTree()
                    Else
                        PrevParentOccurenceId = mSelectedOccurenceID
                        mVendorInfo.VendorEvents = WIC.ServiceAgents.Instance.VendorServicesAgent.GetVendorEvents(mVendorInfo.Vendor.VendorId)
                        ReloadTree()
                    End If

                    tvEventLog.SelectedNode = tvEventLog.GetANodeWithThisID(PrevToBeEditedOccurenceID, True)
                    SetEventTreeButtonStates(tvEventLog.SelectedNode)
                    'Set focus to the event log tree view control
                    tvEventLog.Focus()
            End Select
        Catch ex As Exception
            Me.HandleException(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Lock all Buttons
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LockAllButtons()
        btnAddActivity.Enabled = False
        btnAddEvent.Enabled = False
        btnDelete.Enabled = False
        btnDetails.Enabled = False
        btnEdit.Enabled = False
        btnReassign.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads Event Tab
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadEventTabs()
        Dim strTabName As String

        ' Every button is disabled first. Only the All branch re-enables them, through
        ' SetEventTreeButtonStates.
        LockAllButtons()

        strTabName = tabEventLog.SelectedTab.Name
        Select Case strTabName
            Case ctlEvents.Tab.All
                'Set focus to the event log tree view control at the last occurrence
                tvEventLog.SelectedNode = tvEventLog.GetANodeWithThisID(CurrentGridOccurenceID, True)
                SetEventTreeButtonStates(tvEventLog.SelectedNode)
                'Set focus to the event log tree view control
                tvEventLog.Focus()
            Case ctlEvents.Tab.Application
                PopulateApplicationTab(mContractStart, mContractEnd)
            Case Else
                dicTabPagesCET(tabEventLog.SelectedTab).Initialize(mVendorInfo, mContractStart, mContractEnd, mContract, mSelectedOccurenceID)
        End Select
    End Sub

    ''' <summary>
    ''' This method will show the application tree view if there is a date range selected
    ''' </summary>
    ''' <param name="StartDate"></param>
    ''' <param name="EndDate"></param>
    ''' <remarks></remarks>
    Private Sub PopulateApplicationTab(ByVal StartDate As Date, ByVal EndDate As Date)
        Dim appDataSet As New DataSet
        Dim appDates() As String
        Dim bLastItem As Boolean

        bLastItem = False

        ' The tree is cleared first, so a range with no steps shows an empty tree.
        tvApplicationLog.Nodes.Clear()

        ' Check if the user selects a valid contract selection item (not the
        ' scroll selection box).  The last item in the combo box has no start date,
        ' so its end date is taken from the previous item.
        If StartDate = Date.MinValue AndAlso (Me.cboContractDateRange.SelectedIndex = Me.cboContractDateRange.Items.Count - 1) Then
            bLastItem = True
            If Me.cboContractDateRange.Items.Count > 1 Then
                appDates = CStr(Me.cboContractDateRange.Items.Item(Me.cboContractDateRange.SelectedIndex - 1)).Split("-"c)
                If appDates.Length > 1 Then
                    ' If parsing fails, TryParse sets EndDate to Date.MinValue. With only one
                    ' combo item, the passed EndDate is kept.
                    Date.TryParse(appDates(1), EndDate)
                End If
            End If
        End If
        ' The service is called only for a real start date or the last item. Otherwise the empty
        ' DataSet has no tables, and nothing is shown.
        If (StartDate > Date.MinValue) OrElse bLastItem Then
            appDataSet = WIC.ServiceAgents.ServiceInstance.VendorServices.GetCompletedVendorCertificationSteps( _
                            mVendorInfo.Vendor.VendorId, StartDate, EndDate)
        End If

        If Not IsNothing(appDataSet) AndAlso appDataSet.Tables.Count > 0 Then
            Dim iRow As Integer

            If appDataSet.Tables(0).Rows.Count > 0 Then
                ' The root is added only when there are rows. Children are added in row order, so
                ' Nodes(iRow) matches row iRow.
                tvApplicationLog.Nodes.Add("Authorization Steps")
                For iRow = 0 To appDataSet.Tables(0).Rows.Count - 1
                    ' Column 1 is the node text. A non-null column 2 marks the step with state
                    ' image 0.
                    tvApplicationLog.Nodes(0).Nodes.Add(appDataSet.Tables(0).Rows(iRow).Item(1))
                    If Not IsDBNull(appDataSet.Tables(0).Rows(iRow).Item(2)) Then
                        tvApplicationLog.Nodes(0).Nodes(iRow).StateImageIndex = 0
                    End If
                Next
                tvApplicationLog.ExpandAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This method will show or hide buttons based on tabname given
    ''' </summary>
    ''' <param name="TabName"></param>
    ''' <remarks></remarks>
    Private Sub ShowOrHideButtons(ByVal TabName As String)

        ' All shows every button, Application hides every button, and any other tab shows only
        ' Details. This sets visibility only; enabled state is set elsewhere.
        If TabName = "tbAll" Then
            btnAddEvent.Visible = True
            btnAddActivity.Visible = True
            btnEdit.Visible = True
            btnDelete.Visible = True
            btnReassign.Visible = True
            btnDetails.Visible = True
        ElseIf TabName = "tbApplication" Then
            btnAddEvent.Visible = False
            btnAddActivity.Visible = False
            btnEdit.Visible = False
            btnDelete.Visible = False
            btnReassign.Visible = False
            btnDetails.Visible = False
        Else
            btnAddEvent.Visible = False
            btnAddActivity.Visible = False
            btnEdit.Visible = False
            btnDelete.Visible = False
            btnReassign.Visible = False
            btnDetails.Visible = True
        End If
        
    End Sub
End Class
