Imports WIC.Participant
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.Reporting
Imports DRALENIA.BPDS

''' <summary>
''' Participant screen with two parts. One is the referrals given to the participant, shown as a
''' tree with one node per referral date and one child per program. The other is the
''' participant's enrollment in other programs, moved between the Available and Selected lists.
''' </summary>
Public Class ctlReferrals

    ''' <summary>
    ''' The local list of data.
    ''' </summary>
    Private mReferralContactListItems As ReferralContactListItems
    Private mFilteredReferralContacts As New ReferralContactListItems
    Private mReferralItems As New ReferralItems
    ''' <summary>
    ''' This collection and mSelectedReferralItems are kept in the same order as the rows of
    ''' their listboxes.
    ''' </summary>
    Private mAvailableReferralItems As ReferralItems
    Private mSelectedReferralItems As ReferralItems
    Private mOtherProgramContacts As OtherProgramContacts
    Private mResourceManager As New ResourceManager
    Private mOtherReferralItems As ReferralItems
    Private mClearing As Boolean = False
    ''' <summary>
    ''' These level codes also appear as literals in umeSelect_Click, so keep them in step.
    ''' </summary>
    Const StateLevel As String = "S"
    Const AgencyLevel As String = "A"
    Const ClinicLevel As String = "C"
    ''' <summary>
    ''' Date nodes carry this tag and program nodes the literal "R". The node helpers, the
    ''' selection handler and delete all branch on these two tags.
    ''' </summary>
    Const ParentNodeTag As String = "P"
    ''' <summary>
    ''' This prefix is stripped from the node text when the create date is read back, so its
    ''' length decides where that date starts.
    ''' </summary>
    Private Const CreatedOn As String = "Created on "
    ''' <summary>
    ''' Must equal the number of report parameters filled in btnPrint_Click.
    ''' </summary>
    Private Const ReportParametersCount As Integer = 8
    Private Const ReportTitle As String = "ReportTitle"
    Private Const ReportTitleValue As String = "Participant Referral List"
    Private Const ParticipantFirstName As String = "ParticipantFirstName"
    Private Const ParticipantMiddleInitial As String = "ParticipantMiddleInitial"
    Private Const ParticipantLastName As String = "ParticipantLastName"
    Private Const MailAddress As String = "MailAddress"
    Private Const MailCity As String = "MailCity"
    Private Const MailState As String = "MailState"
    Private Const MailZip As String = "MailZip"
    Private Const MessageBoxCaption As String = "Referrals"

    ''' <summary>
    ''' Loads the screen from mParticipant: the copy button state, the referral tree, the
    ''' programs the user may refer to and the other-program lists. Runs again after referrals
    ''' are copied.
    ''' </summary>
    Protected Overrides Sub OnSetControlValues()

        Dim rscmgr As New ResourceManager
        umeSelect.Appearance.Image = rscmgr.GetImage(21D)
        umeRemove.Appearance.Image = rscmgr.GetImage(22D)

        'enable or disable copy based on certification state
        If Mode = ctlParticipantControlBase.ModeEnum.CertGuidedScript Then
            If mParticipant.IsCertificationInProcess Then
                'Enabled only if the certification is in process
                'Determine whether referrals should be copied and enable button for that activity
                If HasMemberReferral() Then
                    btnCopyReferrals.Enabled = True
                Else
                    btnCopyReferrals.Enabled = False
                End If
            Else
                'Disabled otherwise
                btnCopyReferrals.Enabled = False
            End If
        Else
            If mParticipant.IsCertificationInProcess Or mParticipant.IsMidCertificationAssessmentInProcess Then
                'Disabled if the certification is either in process or mid certification in process
                btnCopyReferrals.Enabled = False
            Else
                'Determine whether referrals should be copied and enable button for that activity
                If HasMemberReferral() Then
                    btnCopyReferrals.Enabled = True
                Else
                    btnCopyReferrals.Enabled = False
                End If
            End If
        End If


        Dim localData As New LocalCache.LocalReferenceData()
        Dim organizationList As New Organizations
        Dim currentOrganization As New Organization
        Dim filterList As New DataAccess.Filters

        ' The wait cursor is reset in Finally even when loading fails.
        Me.Cursor = Cursors.WaitCursor
        If (Not (Me.ParentForm Is Nothing)) Then
            Me.ParentForm.Cursor = Cursors.WaitCursor
        End If
        Try

            mReferralContactListItems = New ReferralContactListItems
            mOtherProgramContacts = New OtherProgramContacts
            mFilteredReferralContacts = New ReferralContactListItems

            tvProgramReferrals.Nodes.Clear()

            ' A member without a StateWicId keeps the empty list created above.
            If mParticipant.Member.StateWicId <> String.Empty Then
                mReferralContactListItems = mParticipant.ReferralContactListItems
            End If

            RefreshTree()

            Dim allReferralItems As New ReferralItems

            'Load ReferralItems collection from stored procedure which returns certified and state
            'programs assigned to state or to the logged on user's service agency (if program is certified)
            localData.GetData(LocalCache.LocalReferenceData.TableEnum.SP_GETCERTIFIEDSTATEPROGRAMSANDAGENCYOFFERING, Mapping.ReferralItemMapping.GetMappings, allReferralItems, Nothing, False)

            ' When nothing is loaded, mReferralItems keeps whatever it held before this call.
            If Not (allReferralItems Is Nothing) And allReferralItems.Count > 0 Then

                'Limit the programs by agency (each user's location) 
                If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.CentralOffice Then
                    ' VB's And binds tighter than Or. An active program therefore passes when
                    ' it matches the user's agency and clinic, or is an agency-level program
                    ' of the user's agency, or is a state-level program.
                    Dim filterReferrals = (From candidateItem As ReferralItem In allReferralItems Where candidateItem.Active And (candidateItem.AgencyId = ApplicationManager.CurrentStaffMember.Location.AgencyId And candidateItem.ServiceSiteId = ApplicationManager.CurrentStaffMember.Location.ClinicId Or ((candidateItem.ProgramLevel = AgencyLevel And candidateItem.AgencyId = ApplicationManager.CurrentStaffMember.Location.AgencyId) Or (candidateItem.ProgramLevel = StateLevel))) Select candidateItem).ToList()

                    ' Clearing and refilling keeps the same mReferralItems instance. The other
                    ' branch replaces it with the loaded collection.
                    mReferralItems.Clear()

                    For Each refItem As ReferralItem In filterReferrals
                        mReferralItems.Add(refItem)
                    Next

                Else
                    mReferralItems = allReferralItems
                End If

            End If

            ' ProgramId is set from the level-specific id so the tree, the removal filter and
            ' the referral form can all match on one field. An item with any other level keeps
            ' its existing ProgramId.
            For Each currentItem As ReferralItem In mReferralItems
                If currentItem.ProgramLevel = StateLevel Then
                    currentItem.ProgramId = currentItem.StateProgramId
                ElseIf currentItem.ProgramLevel = AgencyLevel Then
                    currentItem.ProgramId = currentItem.AgencyProgramId
                ElseIf currentItem.ProgramLevel = ClinicLevel Then
                    currentItem.ProgramId = currentItem.ClinicProgramId
                End If
            Next

            'Load a collection of program level referrals that exclude clinic programs assigned to the state program
            'that are not part of the current user's agency.
            mOtherReferralItems = New ReferralItems
            mOtherReferralItems = mReferralItems.GetOtherReferrals(mReferralItems)

            'The current purpose of mOtherProgramContacts (which is added to the screen through 
            'OnGetControlValues) is to store contacts which are neither state programs nor 
            'from the user's agency. This is thus a sub-set of mOtherReferralItems. These programs can be
            'removed and saved but are not downloaded to the MPP.
            mOtherProgramContacts = mParticipant.OtherProgramContacts

            'To  load the other programs enrolled listbox with the complement of the programs in the
            'available referral items collection and the other program contacts
            DisplayAvailablePrograms()

            'To load the selected other programs enrolled listbox with the list of other program contacts
            DisplaySelectedPrograms()

            'Disable umeSelect if no items in lstAvailablePrograms is highlighted
            umeSelect.Enabled = IIf(lstAvailablePrograms.SelectedIndices.Count > 0, True, False)
            'Disable umeRemove if no items in lstSelectedPrograms is highlighted
            umeRemove.Enabled = IIf(lstSelectedPrograms.SelectedIndices.Count > 0, True, False)
            btnEditReferral.Enabled = False 'Disabled by default
            btnDelete.Enabled = False 'Disabled by default
            btnPrint.Enabled = False 'Disabled by default

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally

            Me.Cursor = Cursors.Default
            If (Not (Me.ParentForm Is Nothing)) Then
                Me.ParentForm.Cursor = Cursors.Default
            End If
            localData = Nothing

        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the tree from mReferralContactListItems, newest referral date first.
    ''' </summary>
    Private Sub RefreshTree()
        tvProgramReferrals.Nodes.Clear()
        mFilteredReferralContacts.Clear()

        Dim nodeIndex As Integer
        Dim e As TreeViewEventArgs
        Dim filterList As DataAccess.Filters
        If Not (mReferralContactListItems Is Nothing) Then
            If mReferralContactListItems.Count > 0 Then
                mReferralContactListItems.Sort("ReferralDate", DataAccess.SortDirection.Descending)
                nodeIndex = -1
                For Each referralContact As ReferralContactListItem In mReferralContactListItems
                    filterList = New DataAccess.Filters
                    filterList.Add(New DataAccess.Filter("ReferralDate", DataAccess.OperatorType.Equal, referralContact.ReferralDate), DataAccess.ComparerType.[And])
                    ' The list is sorted by date, so contacts with the same date are adjacent.
                    ' Only the first contact of each date starts a new date node; the search
                    ' below already places the others as its children.
                    If mFilteredReferralContacts.Contains(filterList) = False Then

                        ' The search returns every contact with this date, so all children of
                        ' the date node are added in this one pass, sorted by program name.
                        mFilteredReferralContacts = mReferralContactListItems.Search(filterList)
                        mFilteredReferralContacts.Sort("ProgOrgNames", DataAccess.SortDirection.Ascending)
                        Dim parentNode As New ReferralTreeNode
                        ' GetNodeCreateDate and GetNodeReferralDate parse this text back, so
                        ' its layout is fixed: "Created on " (11 characters), a 10-character
                        ' create date, " for " (5), then a 10-character referral date, 36
                        ' characters in all. Changing the prefix, the separator or the date
                        ' format breaks edit, delete and print.
                        parentNode.Text = CreatedOn & referralContact.CreateDate.ToString("MM/dd/yyyy") & " for " & referralContact.ReferralDate.ToString("MM/dd/yyyy")
                        parentNode.Tag = ParentNodeTag
                        tvProgramReferrals.Nodes.Add(parentNode)
                        nodeIndex = nodeIndex + 1
                        For Each referralContactUI As ReferralContactListItem In mFilteredReferralContacts
                            ' Contacts flagged as deleted stay in the list but get no node. A
                            ' date whose contacts are all flagged still shows a date node with
                            ' no children.
                            If Not referralContactUI.IsDeleted Then
                                Dim childNode As New ReferralTreeNode
                                Dim sbBuff As New System.Text.StringBuilder
                                sbBuff.Append(referralContactUI.ProgramName)
                                If referralContactUI.OrganizationId > 0 Then
                                    sbBuff.Append("-")
                                    sbBuff.Append(referralContactUI.OrganizationName)
                                End If
                                childNode.Text = sbBuff.ToString
                                childNode.ProgramId = referralContactUI.ProgramId
                                childNode.ProgramLevel = referralContactUI.ProgramLevel
                                childNode.OrganizationId = referralContactUI.OrganizationId
                                childNode.Tag = "R"
                                ' nodeIndex always points at the date node just added, since
                                ' date nodes are only ever appended.
                                tvProgramReferrals.Nodes.Item(nodeIndex).Nodes.Add(childNode)
                            End If
                        Next

                    End If
                Next
                ' Because of the descending sort, the first node is the newest date. This runs
                ' only when at least one contact exists, so node 0 exists.
                tvProgramReferrals.Nodes.Item(0).Expand()
                ' Runs the selection handler for the node that is selected. With no selection
                ' it changes nothing, and the buttons are disabled below either way.
                e = New TreeViewEventArgs(Me.tvProgramReferrals.SelectedNode, TreeViewAction.Unknown)
                tvProgramReferrals_AfterSelect(tvProgramReferrals, e)
            End If
        End If
        ' After every rebuild, edit, delete and print stay off until a node is selected.
        btnEditReferral.Enabled = False 'Disabled by default
        btnDelete.Enabled = False 'Disabled by default
        btnPrint.Enabled = False 'Disabled by default

    End Sub
    ''' <summary>
    ''' Writes the screen's collections back to mParticipant.
    ''' </summary>
    Protected Overrides Sub OnGetControlValues()

        Try
            mParticipant.OtherProgramContacts = mOtherProgramContacts

            If Not (mReferralContactListItems Is Nothing) Then

                For Each contact As ReferralContactListItem In mReferralContactListItems

                    ' Every contact is given the current member's StateWicId before the list
                    ' is handed back.
                    contact.StateWicId = mParticipant.Member.StateWicId

                Next

                mParticipant.ReferralContactListItems = mReferralContactListItems
                'This code block updates contact list items added in the cert with the certification start date
                If Not mParticipant.Certification Is Nothing Then
                    ' In certification script mode each new contact in the list is stamped with
                    ' the certification start date. GetNodeCertStartDate
                    ' later reads that stamp to block deletion from the participant folder.
                    For Each contact As ReferralContactListItem In mReferralContactListItems
                        If Mode = ctlParticipantControlBase.ModeEnum.CertGuidedScript AndAlso contact.IsNew Then
                            contact.CertStartDate = mParticipant.Certification.StartDate
                        End If
                    Next
                End If

            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Passing True enables every listed control, and False disables them.
    ''' </summary>
    Public Overrides Sub EnableControls(ByVal enable As Boolean)
        Try

            btnAddReferral.Enabled = enable
            btnDelete.Enabled = enable
            btnEditReferral.Enabled = enable
            btnPrint.Enabled = enable
            umeRemove.Enabled = enable
            umeSelect.Enabled = enable
            lstAvailablePrograms.Enabled = enable
            lstSelectedPrograms.Enabled = enable
            tvProgramReferrals.Enabled = enable

            ' In Local and Mpp modes the tree stays enabled whatever the argument.
            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Local Or WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Mpp Then
                tvProgramReferrals.Enabled = True
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

    Private Sub DisplayAvailablePrograms()

        'Load mAvailableReferralItems with the difference in the complement function.
        mAvailableReferralItems = mOtherReferralItems.GetComplement(mOtherProgramContacts)

        'Clear the listbox
        lstAvailablePrograms.Items.Clear()

        ' Outside central office this list stays empty, though mAvailableReferralItems is
        ' still computed above.
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.CentralOffice Then

            'All programs are available for central office.
            mAvailableReferralItems.Sort("ProgramName", DataAccess.SortDirection.Ascending)

            ' Rows are added in the sorted order of mAvailableReferralItems, so a listbox
            ' index is also an index into that collection. umeSelect_Click relies on this, so
            ' sort the collection, never the listbox alone.
            For Each item As ReferralItem In mAvailableReferralItems
                lstAvailablePrograms.Items.Add(item.ProgramName)
            Next

        End If

    End Sub

    Private Sub DisplaySelectedPrograms()

        'Clear the listbox
        lstSelectedPrograms.Items.Clear()

        mSelectedReferralItems = mOtherReferralItems.GetIntersection(mOtherProgramContacts)

        ' The sorted order of mSelectedReferralItems must match the listbox rows, because
        ' umeRemove_Click indexes it with SelectedIndices.
        mSelectedReferralItems.Sort("ProgramName", DataAccess.SortDirection.Ascending)

        For Each item As ReferralItem In mSelectedReferralItems
            lstSelectedPrograms.Items.Add(item.ProgramName)
        Next

    End Sub

    ' ****************************************************************************
    ' RemoveParent
    ' 
    ' PURPOSE:	
    '   Gets the referral data and return true if the only grandchild data exist  
    '   ******************************************************************   


    Private Function RemoveParent(ByVal referralDate As DateTime) As Boolean

        ' Counts the contacts for the date that are not flagged deleted. The result is True
        ' only for exactly one, so zero also gives False.
        Dim filterList As New DataAccess.Filters
        Dim filteredReferrals As ReferralContactListItems
        Dim sortedList As ReferralContactListItems

        filterList.Add(New DataAccess.Filter("ReferralDate", DataAccess.OperatorType.Equal, referralDate), DataAccess.ComparerType.[And])
        filteredReferrals = mReferralContactListItems.Search(filterList)
        filterList = Nothing
        sortedList = New ReferralContactListItems

        For Each referralContact As ReferralContactListItem In filteredReferrals
            If referralContact.IsDeleted = False Then
                sortedList.Add(referralContact)
            End If
        Next

        If sortedList.Count = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    ' ****************************************************************************
    ' HasMemberReferral
    ' 
    ' PURPOSE:	
    '   Gets the referral data of the other member and return true if it exists  
    '   ******************************************************************   

    Private Function HasMemberReferral() As Boolean

        ' True only when a household member other than this participant has a contact dated
        ' today. Both loops stop at the first match.
        Dim exists As Boolean = False

        'Get the household members for the particpant.
        Dim householdMembers As Members = ServiceAgents.Instance.ParticipantServicesAgent().GetHouseholdMembers(mParticipant.Household.HouseholdId)

        For Each householdMember As Member In householdMembers

            'Get the referral contacts based on the statewic id.
            Dim referrals As ReferralContactListItems = ServiceAgents.Instance.ParticipantServicesAgent().GetReferralContacts(householdMember.StateWicId)

            For Each referral As ReferralContactListItem In referrals

                'Referral date should be todays date and the statewcid should not be equal to the current participant state wic id
                If referral.ReferralDate = Today And householdMember.StateWicId <> mParticipant.StateWicId Then
                    exists = True
                    Exit For
                End If

            Next

            'To break the loop if it exists
            If exists Then
                Exit For
            End If

        Next

        Return exists

    End Function

    Private Sub umeSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeSelect.Click

        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.Referrals) = False Then
                MsgBox(mResourceManager.GetString(5078D), MsgBoxStyle.Exclamation, MessageBoxCaption)
            Else

                Dim index As Integer 'Temp index to hold current index in listbox to be transfered to selected listbox
                Dim newContact As OtherProgramContact 'temp other program contact used to create new entries

                'Loops through all currently selected items in listbox
                For Each index In lstAvailablePrograms.SelectedIndices
                    'Create new OtherProgramContact for each entry in available listbox to be transferred to the selected listbox
                    newContact = New OtherProgramContact

                    ' A level other than S, A or C leaves ProgramId and Statelocal at their
                    ' defaults.
                    Select Case mAvailableReferralItems.Item(index).ProgramLevel
                        Case "S" 'State Program selected.  Retrieve state program ID
                            newContact.ProgramId = mAvailableReferralItems.Item(index).StateProgramId
                            newContact.Statelocal = "S"
                        Case "A" 'Local agency program selected.  Retrieve local agency program ID
                            newContact.ProgramId = mAvailableReferralItems.Item(index).AgencyProgramId
                            newContact.Statelocal = "A"
                        Case "C" 'Local clinic program selected.  Retrieve local clinic program ID
                            newContact.ProgramId = mAvailableReferralItems.Item(index).ClinicProgramId
                            newContact.Statelocal = "C"
                    End Select

                    newContact.ContactDate = Date.Today  'Current date
                    newContact.StateWicId = mParticipant.Member.StateWicId  'Participant WIC ID
                    mOtherProgramContacts.Add(newContact) 'Add contact to collection

                Next

                DisplayAvailablePrograms() 'Reload currently available program referrals
                DisplaySelectedPrograms() 'Reload currently selected program referrals

                umeSelect.Enabled = False 'Disable umeSelect until item is selected in lstAvailablePrograms

            End If

        Catch ex As Exception

            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        End Try

    End Sub

    Private Sub lstAvailablePrograms_SelectedIndexChanged(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles lstAvailablePrograms.SelectedIndexChanged

        Try

            ' Clearing the other list's selection raises its SelectedIndexChanged. mClearing
            ' makes that nested call skip clearing back and reset the flag, so only one list
            ' keeps a selection at a time.
            If Not mClearing AndAlso lstSelectedPrograms.SelectedItems.Count > 0 Then
                mClearing = True 'Flag for preventing event recursion
                lstSelectedPrograms.SelectedItems.Clear()
            Else
                mClearing = False
            End If

            If lstAvailablePrograms.SelectedIndices.Count > 0 Then
                umeSelect.Enabled = True 'Enable umeSelect because available referral program is selected
            Else
                umeSelect.Enabled = False 'Else disable umeSelect
            End If

        Catch ex As Exception

            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        End Try

    End Sub

    Private Sub lstSelectedPrograms_SelectedIndexChanged(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles lstSelectedPrograms.SelectedIndexChanged

        Try

            ' Mirror of the rule in lstAvailablePrograms_SelectedIndexChanged: only one of the
            ' two lists keeps a selection.
            If Not mClearing AndAlso lstAvailablePrograms.SelectedItems.Count > 0 Then
                mClearing = True 'Flag for preventing event recursion
                lstAvailablePrograms.SelectedItems.Clear()
            Else
                mClearing = False
            End If

            If lstSelectedPrograms.SelectedIndices.Count > 0 Then
                umeRemove.Enabled = True 'Enable umeRemove because selected referral program is selected
            Else
                umeRemove.Enabled = False 'Else disable umeRemove
            End If

        Catch ex As Exception

            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        End Try

    End Sub

    Private Sub umeRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeRemove.Click
        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.Referrals) = False Then
                MsgBox(mResourceManager.GetString(5079D), MsgBoxStyle.Exclamation, MessageBoxCaption)
            Else

                Dim filterByReferralDate As DataAccess.Filters
                Dim programIdString As String
                Dim index As Integer
                Dim opc As OtherProgramContact
                Dim rtn As ReferralItem
                ' These indices come from lstSelectedPrograms and address
                ' mSelectedReferralItems, which is not rebuilt until after the loop.
                For Each index In lstSelectedPrograms.SelectedIndices

                    filterByReferralDate = New DataAccess.Filters

                    filterByReferralDate.Add(New DataAccess.Filter("StateLocal", DataAccess.OperatorType.Equal, mSelectedReferralItems.Item(index).ProgramLevel), DataAccess.ComparerType.[And])

                    'Refer to ParticipantProgramContactDetail Procedure to determine reason for lookup
                    'By specifying the ProgramLevel as well in the CASE statement, I ensure that the correct ProgramID is retrieved based on where the program is derived 
                    Select Case mSelectedReferralItems.Item(index).ProgramLevel

                        Case StateLevel

                            programIdString = CStr(mSelectedReferralItems.Item(index).StateProgramId)

                        Case AgencyLevel

                            programIdString = CStr(mSelectedReferralItems.Item(index).AgencyProgramId)

                        Case ClinicLevel

                            programIdString = CStr(mSelectedReferralItems.Item(index).ClinicProgramId)

                    End Select

                    ' The filter matches on ProgramId, so it depends on ProgramId holding the
                    ' level-specific id set in OnSetControlValues.
                    filterByReferralDate.Add(New DataAccess.Filter("ProgramId", DataAccess.OperatorType.Equal, mSelectedReferralItems.Item(index).ProgramId), DataAccess.ComparerType.[And])
                    rtn = mSelectedReferralItems(index)
                    ' The first matching contact is taken. An empty result throws, and the
                    ' parent form's handler reports it.
                    opc = CType(mOtherProgramContacts.Search(filterByReferralDate)(0), OtherProgramContact)

                    ' A contact that was never stored is dropped outright. A stored one goes
                    ' through Delete so the removal can be saved.
                    If opc.IsNew Then
                        mOtherProgramContacts.Remove(opc)
                    Else
                        mOtherProgramContacts.Delete(mOtherProgramContacts.IndexOf(opc))
                    End If

                Next

                DisplayAvailablePrograms() 'Reload currently available program referrals

                DisplaySelectedPrograms() 'Reload currently selected program referrals

                umeSelect.Enabled = False 'Reset umeSelect

            End If


        Catch ex As Exception

            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        End Try

    End Sub

    Private Sub btnAddReferral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddReferral.Click

        Me.Cursor = Cursors.WaitCursor

        Dim currentCertStartDate As DateTime

        'To Check whether the participant already has a referral contact entry for toadays date
        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.Referrals) = True Or _
               ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.Referrals) = True Then

                ' A participant gets at most one referral contact date per day, so any contact
                ' dated today stops the add. Exit Sub still runs the Finally block, so the
                ' cursor is reset.
                For Each referral As ReferralContactListItem In mReferralContactListItems
                    'If found, alert the user
                    If referral.ReferralDate = Today Then
                        MsgBox("The participant already has a Referral Contact for the current date.  Please edit the existing contact.", MsgBoxStyle.Exclamation, MessageBoxCaption)
                        Exit Sub 'Breaks the loop
                    End If

                Next

                'Retrieve current certification start date if the screen is run from a CSA certificaiton
                If Not mParticipant.Certification Is Nothing Then
                    ' Without a certification the start date stays at its default. It is
                    ' passed to the form only in certification script mode.
                    currentCertStartDate = mParticipant.Certification.StartDate
                End If

                'Instantiate a new referral contact form
                Dim f As New frmReferralContact
                f.Participant = mParticipant
                f.StateWicId = mParticipant.Member.StateWicId
                f.ReferralItems = mReferralItems
                'pass the state start date to referral form
                If Mode = ctlParticipantControlBase.ModeEnum.CertGuidedScript Then
                    f.CertStartDate = currentCertStartDate
                Else
                    f.CertStartDate = Nothing
                End If
                f.FormMode = FormModeTypeEnum.AddNew  'Adding a new referral contact
                f.ReferralContactListItems = Me.mReferralContactListItems

                'This collection holds a contact list item for each program selected from the referral form
                'The screen displays a tree view node by Contact List Item Date and Time and then adds a sub node 
                'with the program name. If there are two programs selected, there will be two ReferralContact list items with 
                'the same referral date and time. One Parent with two children
                If f.ShowDialog = DialogResult.OK Then

                    For Each contact As ReferralContactListItem In f.SelectedReferrals

                        contact.StateWicId = mParticipant.Member.StateWicId

                        'This code block updates contact list items added in the cert with the certification start date
                        If Mode = ctlParticipantControlBase.ModeEnum.CertGuidedScript Then
                            If Not mParticipant.Certification Is Nothing Then
                                contact.CertStartDate = mParticipant.Certification.StartDate
                            End If
                        End If

                    Next

                    ' Contacts reach the master list only after OK, and the tree is then
                    ' rebuilt from it.
                    Me.mReferralContactListItems.AddRange(f.SelectedReferrals)
                    RefreshTree()

                End If
                f.Dispose()

            Else
                MsgBox(mResourceManager.GetString(5074D), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
            tvProgramReferrals.Refresh()

        Catch ex As Exception

            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub btnEditReferral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditReferral.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            ' Only Add permission is checked here, unlike adding, which accepts Add or Update.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.Referrals) = False Then
                MsgBox(mResourceManager.GetString(5075D), MsgBoxStyle.Exclamation, MessageBoxCaption)
            Else

                Dim filterList As DataAccess.Filters
                Dim referralDateForEdit As DateTime 'Node referral data

                ' Edit is enabled only after a node is selected, so SelectedNode is expected
                ' to be set.
                Dim currentNode As ReferralTreeNode = tvProgramReferrals.SelectedNode
                referralDateForEdit = GetNodeReferralDate(currentNode)

                filterList = New DataAccess.Filters
                filterList.Add(New DataAccess.Filter("ReferralDate", DataAccess.OperatorType.Equal, referralDateForEdit), DataAccess.ComparerType.[And])

                'Instantiate the Referral Contact form set to EDIT (UPDATE) mode
                Dim f As New frmReferralContact
                Dim foundItemsForEdit As ReferralContactListItems = mReferralContactListItems.Search(filterList) 'Get list from object collection refferal contacts
                ' The form works on copies, so cancelling leaves mReferralContactListItems
                ' unchanged.
                f.SelectedReferrals = CType(foundItemsForEdit.Copy, ReferralContactListItems) 'Copy to selected referrals collection
                Dim oldItem As ReferralContactListItems = CType(foundItemsForEdit.Copy, ReferralContactListItems) 'Retrieve copy to be stored as old collection
                f.FormMode = FormModeTypeEnum.Edit 'Set mode to edit
                f.ReferralItems = mReferralItems
                f.Participant = mParticipant
                f.StateWicId = mParticipant.Member.StateWicId

                If Mode = ctlParticipantControlBase.ModeEnum.CertGuidedScript AndAlso Not mParticipant.Certification Is Nothing Then
                    f.CertStartDate = mParticipant.Certification.StartDate
                Else
                    f.CertStartDate = Nothing
                End If

                If f.ShowDialog() = DialogResult.OK Then
                    ' The form may change the referral date, so every contact carrying the
                    ' date the form reports as the old one is replaced. The reverse loop keeps
                    ' RemoveAt from skipping items.
                    For i As Integer = mReferralContactListItems.Count - 1 To 0 Step -1
                        If mReferralContactListItems.Item(i).ReferralDate = f.OldReferralDate Then 'Remove items for the same referral date and time in the master referral collection
                            mReferralContactListItems.RemoveAt(i)
                        End If
                    Next
                    mReferralContactListItems.AddRange(f.SelectedReferrals) 'The edited referrals are added into the master referral collection
                    RefreshTree()
                End If
                f.Dispose()

            End If

        Catch ex As Exception

            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Function GetNodeCreateDate(ByVal oNode As TreeNode) As DateTime
        'gets the created date of the selected create date or program
        Dim nodeCreateDate As String = String.Empty
        Select Case CStr(oNode.Tag)
            Case "R" 'Program
                ' With the "Created on " prefix removed, the create date is the first 10
                ' characters. A program node reads its parent's text.
                nodeCreateDate = oNode.Parent.Text.Replace(CreatedOn, "").Substring(0, 10)
            Case "P" 'Date
                nodeCreateDate = oNode.Text.Replace(CreatedOn, "").Substring(0, 10)
        End Select
        If Not String.IsNullOrEmpty(nodeCreateDate) Then
            Return CDate(nodeCreateDate)
        Else
            ' Returning Nothing from a DateTime function gives Date.MinValue, which never
            ' equals Date.Today, so nodes with any other tag never enable edit or delete.
            Return Nothing
        End If
    End Function

    Private Function GetNodeReferralDate(ByVal oNode As TreeNode) As DateTime
        'gets the selected node referral date
        Dim nodeReferralDate As String = String.Empty
        Select Case CStr(oNode.Tag)
            Case "R" 'Program
                nodeReferralDate = oNode.Parent.Text
            Case "P" 'Date
                nodeReferralDate = oNode.Text
        End Select
        If Not String.IsNullOrEmpty(nodeReferralDate) Then
            ' The referral date is always the last 10 characters of the date node text, the
            ' final "MM/dd/yyyy" of the 36-character text.
            nodeReferralDate = nodeReferralDate.Substring(nodeReferralDate.Length - 10)
            Return CDate(nodeReferralDate)
        Else
            Return Nothing
        End If
    End Function

    Private Function GetNodeCertStartDate(ByVal oNode As TreeNode) As DateTime
        'gets the certification start date of this referral
        Dim certStartDate As DateTime
        Dim selReferralDate As DateTime = GetNodeReferralDate(oNode)
        certStartDate = Date.MinValue
        ' Looks for any contact of the selected date that carries a certification start date.
        ' Date.MinValue means none was found, which callers treat as not entered in a
        ' certification.
        For i As Integer = mReferralContactListItems.Count - 1 To 0 Step -1
            If mReferralContactListItems.Item(i).ReferralDate = selReferralDate _
                    AndAlso mReferralContactListItems.Item(i).CertStartDate > Date.MinValue Then
                certStartDate = mReferralContactListItems.Item(i).CertStartDate
                Exit For
            End If
        Next
        Return certStartDate
    End Function

    Private Sub tvProgramReferrals_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvProgramReferrals.AfterSelect

        Dim blnCreatedToday As Boolean 'Used to temporarily store state as to whether node was created today to use for later logic 

        Try
            'Checks if node is selected
            If Not e.Node Is Nothing Then
                'Checks if there are any items in the mReferralContactListItems, enable the print button if so
                If (Not mReferralContactListItems Is Nothing) AndAlso (mReferralContactListItems.Count > 0) Then
                    ' Print is enabled whenever contacts exist and is never turned off here.
                    btnPrint.Enabled = True
                End If
                'If the selected node is a child (program) node, edit and delete is enabled if created on the same day
                If tvProgramReferrals.SelectedNode.Tag = "R" Then
                    ' Edit and delete need a node created today. Outside certification script
                    ' mode, a pending certification also blocks them.
                    If GetNodeCreateDate(tvProgramReferrals.SelectedNode) = Date.Today Then
                        If Mode = ctlParticipantControlBase.ModeEnum.CertGuidedScript Then
                            blnCreatedToday = True
                        ElseIf mParticipant.Certification Is Nothing Then
                            blnCreatedToday = True
                        ElseIf mParticipant.Certification.IsPending Then
                            blnCreatedToday = False
                        Else
                            blnCreatedToday = True
                        End If
                    Else
                        blnCreatedToday = False
                    End If
                End If
                'If the selected node is a parent (date) node, edit and delete is enabled if created on the same day
                If tvProgramReferrals.SelectedNode.Tag = "P" Then
                    If GetNodeCreateDate(tvProgramReferrals.SelectedNode) = Date.Today Then
                        If Mode = ctlParticipantControlBase.ModeEnum.CertGuidedScript Then
                            blnCreatedToday = True
                        ElseIf mParticipant.Certification Is Nothing Then
                            blnCreatedToday = True
                        ElseIf mParticipant.Certification.IsPending Then
                            blnCreatedToday = False
                        Else
                            blnCreatedToday = True
                        End If
                    Else
                        blnCreatedToday = False
                    End If
                End If
                'If value above is true, edit and delete are enabled, in central office only
                If blnCreatedToday And WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.CentralOffice Then
                    btnEditReferral.Enabled = True
                    btnDelete.Enabled = True
                Else
                    btnEditReferral.Enabled = False
                    btnDelete.Enabled = False
                End If
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Me.Cursor = Cursors.WaitCursor
        Dim deleteParentFlag As Boolean = False

        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.Referrals) = False Then
                MsgBox(mResourceManager.GetString(5076D), MsgBoxStyle.Exclamation, MessageBoxCaption)
            Else

                Dim blnDeleteConfirmed As Boolean = False
                Dim dtCertStartDate As DateTime = GetNodeCertStartDate(tvProgramReferrals.SelectedNode)
                ' A CertStartDate later than Date.MinValue marks a contact stamped during a
                ' certification. Such contacts cannot be deleted from the participant folder.
                If dtCertStartDate > Date.MinValue AndAlso Mode = ctlParticipantControlBase.ModeEnum.ParticipantFolder Then
                    MsgBox("The contact selected was entered as part of a certification and cannot be deleted.", MsgBoxStyle.Exclamation, MessageBoxCaption)
                    Exit Sub
                End If

                If tvProgramReferrals.SelectedNode.Tag = "R" Then
                    If MsgBox("Are you sure you want to delete the selected referral contact?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, MessageBoxCaption) = MsgBoxResult.Yes Then
                        blnDeleteConfirmed = True
                    End If
                ElseIf tvProgramReferrals.SelectedNode.Tag = "P" Then
                    If tvProgramReferrals.SelectedNode.Nodes.Count = 1 Then 'If this is the only contact to delete, delete entire ReferralContact
                        If MsgBox("Are you sure you want to delete the selected referral contact?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, MessageBoxCaption) = MsgBoxResult.Yes Then
                            blnDeleteConfirmed = True
                        End If
                    Else 'If there are multiple nodes, delete confirm is for a single node
                        If MsgBox("Are you sure you want to delete the selected program referral?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, MessageBoxCaption) = MsgBoxResult.Yes Then
                            blnDeleteConfirmed = True
                        End If
                    End If
                End If
                If blnDeleteConfirmed Then
                    Dim childCertStartDate As DateTime
                    Dim deleteContacts As New ReferralContactListItems
                    Dim currentNode As ReferralTreeNode = tvProgramReferrals.SelectedNode
                    ' childCertStartDate receives the node's referral date, which keys both
                    ' branches below.
                    childCertStartDate = GetNodeReferralDate(currentNode)
                    If CType(currentNode, TreeNode).Tag = "R" Then '"Program" is selected
                        Dim filterList As DataAccess.Filters
                        Dim parentNode As ReferralTreeNode = tvProgramReferrals.SelectedNode.Parent
                        filterList = New DataAccess.Filters
                        filterList.Add(New DataAccess.Filter("ProgramId", DataAccess.OperatorType.Equal, currentNode.ProgramId), DataAccess.ComparerType.[And])
                        filterList.Add(New DataAccess.Filter("OrganizationId", DataAccess.OperatorType.Equal, currentNode.OrganizationId), DataAccess.ComparerType.[And])
                        filterList.Add(New DataAccess.Filter("ProgramLevel", DataAccess.OperatorType.Equal, currentNode.ProgramLevel), DataAccess.ComparerType.[And])
                        filterList.Add(New DataAccess.Filter("ReferralDate", DataAccess.OperatorType.Equal, childCertStartDate), DataAccess.ComparerType.[And])
                        Dim deleteContactList As ReferralContactListItem
                        deleteContactList = mReferralContactListItems.Search(filterList)(0)
                        ' RemoveParent must run before the contact is removed below. It counts
                        ' the non-deleted contacts for this date, including the one being
                        ' deleted. A count of 1 therefore means this is the last child, and
                        ' the date node goes too.
                        If RemoveParent(childCertStartDate) Then
                            deleteParentFlag = True
                        End If
                        deleteContacts.Add(deleteContactList)
                        mReferralContactListItems.RemoveAt(mReferralContactListItems.IndexOf(deleteContactList))
                    ElseIf currentNode.Tag = "P" Then '"Date" is selected
                        ' A date node removes every contact with that date. The reverse loop
                        ' keeps RemoveAt from skipping items.
                        For i As Integer = mReferralContactListItems.Count - 1 To 0 Step -1
                            If mReferralContactListItems.Item(i).ReferralDate = childCertStartDate Then 'Matches time
                                deleteContacts.Add(mReferralContactListItems.Item(i))
                                mReferralContactListItems.RemoveAt(i)
                            End If
                        Next
                    End If
                    If deleteParentFlag Then
                        tvProgramReferrals.Nodes.Remove(tvProgramReferrals.SelectedNode.Parent)
                    Else
                        tvProgramReferrals.Nodes.Remove(tvProgramReferrals.SelectedNode)
                    End If
                    ' Delete the Referral(s) in deleteContacts
                    ServiceAgents.Instance.ParticipantServicesAgent.DeleteReferrals(deleteContacts)
                    ' Re-evaluates the buttons for whatever node is selected after the
                    ' removal.
                    Dim newEvent As New TreeViewEventArgs(tvProgramReferrals.SelectedNode, TreeViewAction.Unknown)
                    tvProgramReferrals_AfterSelect(tvProgramReferrals, newEvent)
                End If

            End If

        Catch ex As Exception

            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Me.Cursor = Cursors.WaitCursor
        Dim filterList As DataAccess.Filters
        Dim rptPage As New Windows.Reporting.PrintSettings
        Dim rptManager As New Windows.Reporting.ReportManager
        Dim rptParameter1 As New ReportParameter

        Dim rptParameters() As ReportParameter
        Dim foundItemsForPrint As ReferralContactListItems = Nothing 'Get list from object collection refferal contacts

        filterList = New DataAccess.Filters
        ' Prints every contact with the selected node's referral date, so a node must be
        ' selected.
        filterList.Add(New DataAccess.Filter("ReferralDate", DataAccess.OperatorType.Equal, GetNodeReferralDate(tvProgramReferrals.SelectedNode)), DataAccess.ComparerType.[And])
        foundItemsForPrint = mReferralContactListItems.Search(filterList)

        Try

            ' The array length comes from ReportParametersCount and must equal the eight
            ' entries filled below, indices 0 to 7.
            rptParameters = Array.CreateInstance(rptParameter1.GetType, ReportParametersCount)

            rptParameters(0) = New ReportParameter()
            rptParameters(0).Name = ReportTitle
            rptParameters(0).Value = ReportTitleValue

            rptParameters(1) = New ReportParameter()
            rptParameters(1).Name = ParticipantFirstName
            rptParameters(1).Value = mParticipant.Member.FirstName

            rptParameters(2) = New ReportParameter()
            rptParameters(2).Name = ParticipantMiddleInitial
            rptParameters(2).Value = mParticipant.Member.MiddleInitial

            rptParameters(3) = New ReportParameter()
            rptParameters(3).Name = ParticipantLastName
            rptParameters(3).Value = mParticipant.Member.LastName

            rptParameters(4) = New ReportParameter()
            rptParameters(4).Name = MailAddress
            rptParameters(4).Value = mParticipant.Household.MailAddress

            rptParameters(5) = New ReportParameter()
            rptParameters(5).Name = MailCity
            rptParameters(5).Value = mParticipant.Household.MailCity

            rptParameters(6) = New ReportParameter()
            rptParameters(6).Name = MailState
            rptParameters(6).Value = mParticipant.Household.MailState

            rptParameters(7) = New ReportParameter()
            rptParameters(7).Name = MailZip
            rptParameters(7).Value = mParticipant.Household.MailZip

            ' One copy, portrait and single-sided, on the Copy printer type.
            Windows.Reporting.ReportManager.SendReportToPrinter( _
                New ParticipantReferralListReportDefinition(foundItemsForPrint, rptParameters), WIC.Shared.Settings.PrinterType.Copy, 1, PaperOrientation.Portrait, DuplexSetting.Simplex)

        Catch ex As Exception

            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally

            rptParameter1 = Nothing
            rptPage = Nothing
            rptManager = Nothing
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub lstAvailablePrograms_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstAvailablePrograms.KeyDown

        'CTRL + Down Arrow simulates click on umeSelect if clickable (from lstAvailablePrograms listbox)
        If e.Control And e.KeyCode = Keys.Down Then
            If umeSelect.Enabled Then
                umeSelect_Click(sender, e)
            End If
        End If

    End Sub

    Private Sub lstSelectedPrograms_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstSelectedPrograms.KeyDown

        'CTRL + Up Arrow simulates click on umeRemove if clickable (from lstSelectedPrograms listbox)
        If e.Control And e.KeyCode = Keys.Up Then
            If umeRemove.Enabled Then
                umeRemove_Click(sender, e)
            End If
        End If

    End Sub

    Private Sub ctlReferrals_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The screen starts with nothing selected in the available list, which matches the
        ' disabled select button.
        lstAvailablePrograms.SelectedIndex = -1
    End Sub

    Private Sub btnCopyReferrals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyReferrals.Click

        Dim copyReferralsForm As frmCopyReferrals

        ' Either Add or Update permission is enough to copy.
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.Referrals) = False AndAlso _
            ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.Referrals) = False Then

            MsgBox("You do not have sufficient permission to copy referrals.  Please contact your supervisor.", MsgBoxStyle.Exclamation, MessageBoxCaption)

        ElseIf HasMemberReferral() = False Then
            ' The household is checked again on click; the button state was set when the
            ' screen loaded.
            MsgBox("A referral contact has not been completed by another household member for the current date.", MsgBoxStyle.Exclamation, MessageBoxCaption)

        Else

            'Instantiate the frmCopyReferrals form
            copyReferralsForm = New frmCopyReferrals

            'Set the form properties
            copyReferralsForm.Participant = mParticipant

            'Show the copy referrals form
            copyReferralsForm.ShowDialog()

            ' Whatever the dialog result, the participant returned by the form replaces
            ' mParticipant. The whole screen is then reloaded from it, which also re-evaluates
            ' the copy button.
            mParticipant = copyReferralsForm.Participant
            copyReferralsForm.Dispose()
            OnSetControlValues()

        End If

    End Sub

End Class
