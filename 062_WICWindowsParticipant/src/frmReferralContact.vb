' Runs a dialog where staff pick the programs and organizations a participant is referred to, set
' one referral date, and save those referral contacts. The caller sets the public properties
' before showing the form, and Load uses them to fill two program trees: all available programs,
' and the selected ones. Add and Remove, or Ctrl+Right and Ctrl+Left, move entries between the
' trees and keep mSelectedReferrals in step with the selected tree. OK validates the input, stamps
' and saves every selected contact, records a staff task, and marks the certification step
' complete before returning DialogResult.OK.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms

Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Participant
Imports Infragistics.Win.Misc

''' <summary>
''' The caller must set the properties before showing the form. In edit mode, Load reads
''' SelectedReferrals(0) and ReferralItems. OK reads the staff location, StateWicId, CertStartDate
''' and Participant.
''' </summary>
Public Class frmReferralContact

    Private mResourceManager As New ResourceManager

    ''' <summary>
    ''' Cleared and refilled on each Verify call, so only the latest pass's errors are thrown.
    ''' </summary>
    Protected mBrokenRules As New DRALENIA.BPDS.Rules
    Private mReferralItems As ReferralItems
    Private mReferralItem As ReferralItem
    ''' <summary>
    ''' The contacts being created or edited. Add and Remove change this list, and OK saves it as a
    ''' whole.
    ''' </summary>
    Private mSelectedReferrals As New ReferralContactListItems
    Private mSelectedItems As New ReferralContactListItems

    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    Private mReferralContactListItem As ReferralContactListItem
    ''' <summary>
    ''' Existing referral contacts used only by NotRecentReferral. That check sorts this collection
    ''' in place, so the caller's copy is reordered.
    ''' </summary>
    Private mReferralContactListItems As ReferralContactListItems
    Private mStateWicId As String
    Private mCertStartDate As Date
    Private mClearing As Boolean = False
    ''' <summary>
    ''' Filled by the SelectedReferrals setter from its first item. It keeps its previous value when
    ''' the list is Nothing or empty.
    ''' </summary>
    Private mOldReferralDate As Date

    Protected mParticipant As WIC.Participant.Participant

    Const StateLevel As String = "S"
    Const AgencyLevel As String = "A"
    Const ClinicLevel As String = "C"

    Const FormTitleAddMode As String = "Add Referral Contact Information"
    Const FormTitleEditMode As String = "Edit Referral Contact Information"

    Const EnterKey As String = "13"


    Public Property ReferralItems() As ReferralItems
        Get
            Return mReferralItems
        End Get
        Set(ByVal Value As ReferralItems)
            mReferralItems = Value
        End Set
    End Property

    Public Property ReferralItem() As ReferralItem
        Get
            Return mReferralItem
        End Get
        Set(ByVal Value As ReferralItem)
            mReferralItem = Value
        End Set
    End Property

    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    Public Property SelectedReferrals() As ReferralContactListItems
        Get
            Return mSelectedReferrals
        End Get
        Set(ByVal Value As ReferralContactListItems)
            ' Setting this captures the first item's ReferralDate as OldReferralDate. OK later
            ' relies on that date when it prepares new contacts.
            mSelectedReferrals = Value

            If mSelectedReferrals IsNot Nothing Then
                If mSelectedReferrals.Count > 0 Then
                    mOldReferralDate = mSelectedReferrals(0).ReferralDate
                End If
            End If

        End Set
    End Property

    Public Property ReferralContactListItem() As ReferralContactListItem
        Get
            Return mReferralContactListItem
        End Get
        Set(ByVal Value As ReferralContactListItem)
            mReferralContactListItem = Value
        End Set
    End Property

    Public Property ReferralContactListItems() As ReferralContactListItems
        Get
            Return mReferralContactListItems
        End Get
        Set(ByVal Value As ReferralContactListItems)
            mReferralContactListItems = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property CertStartDate() As Date
        Get
            Return mCertStartDate
        End Get
        Set(ByVal Value As Date)
            mCertStartDate = Value
        End Set
    End Property

    Public ReadOnly Property OldReferralDate() As Date
        Get
            Return mOldReferralDate
        End Get
    End Property

    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    ''' <summary>
    ''' Collects every failed rule before throwing, so the user sees all errors at once. The
    ''' exception is caught by btnOk_Click's outer handler.
    ''' </summary>
    Private Sub Verify()
        '----- Clear the existing broken rules
        mBrokenRules.Clear()

        '----- Clear the background colors of the
        '----- input controls before re-validating
        Me.ClearHalo()

        '----- Check for missing input
        If uccReferralDate.Value Is DBNull.Value Then
            ' The message template's "{Control Label}" placeholder is replaced with the date
            ' label's text.
            mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, mResourceManager.GetString(10032) _
                                .Replace("{Control Label}", lblDateOfReferral.Text), "", _
                                uccReferralDate.Tag)

        End If

        '----- Check for future dates
        If (uccReferralDate.Value Is DBNull.Value) = False Then
            ' Only a date after today fails, so today itself is accepted.
            If uccReferralDate.Value > Date.Today Then
                mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, mResourceManager.GetString(10126), "", _
                                    uccReferralDate.Tag)
            End If
        End If

        If (uccReferralDate.Value Is DBNull.Value) = False Then
            ' The window is 365 days, not one calendar year. If today is day N, day N-365 passes
            ' and day N-366 fails.
            If uccReferralDate.Value < Date.Today.AddDays(-365) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, mResourceManager.GetString(10337), "", _
                                    uccReferralDate.Tag)
            End If
        End If

        If Me.CtlReferralProgramsSelected.NodeCount > WIC.LocalCache.BusinessRules.GetMaximumReferralsPerDay Then
            ' The "X" in the message is replaced with the per-day limit from BusinessRules. If the
            ' limit is 5, picking 6 nodes fails with "X" shown as 5.
            mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, mResourceManager.GetString(10341).Replace("X", WIC.LocalCache.BusinessRules.GetMaximumReferralsPerDay), "", _
                                    Me.CtlReferralProgramsSelected.Tag)
        End If

        ' Set only when the existing-referral check fails. The empty-selection error below is then
        ' suppressed, so only one date-related error is shown.
        Dim thereWasRecentReferral As Boolean
        If Not (Me.uccReferralDate.Value Is DBNull.Value) Then
            If Me.NotRecentReferral Then
                mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, mResourceManager.GetString(10338), "", _
                                 Me.uccReferralDate.Tag)
                thereWasRecentReferral = True
            End If
        End If

        If Me.CtlReferralProgramsSelected.NodeCount <= 0 And Not thereWasRecentReferral Then
            mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, mResourceManager.GetString(10343), "", _
                                     Me.CtlReferralProgramsSelected.Tag)
        End If

        '----- If there are any broken rules, throw an Exception
        If mBrokenRules.Count > 0 Then
            ' Every broken rule travels inside the exception. Nothing after Verify in btnOk_Click
            ' runs when any rule fails.
            Throw New FormVerificationException(mBrokenRules)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when some existing contact's ReferralDate is on or after the entered date. It
    ''' returns False when there are no existing contacts or all are earlier. For example, a latest
    ''' existing date of 5 March with 5 March entered gives True, while 6 March entered gives False.
    ''' </summary>
    Private Function NotRecentReferral() As Boolean
        If Not Me.ReferralContactListItems Is Nothing Then
            If Me.ReferralContactListItems.Count > 0 Then

                ' Sorting puts the latest existing date at index 0, so a single comparison covers
                ' the whole list.
                Me.ReferralContactListItems.Sort("ReferralDate", SortDirection.Descending)

                If Me.ReferralContactListItems(0).ReferralDate >= Me.uccReferralDate.Value Then
                    Return True
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Any failure during setup goes to HandleException, and the form then shows whatever was
    ''' filled before the error.
    ''' </summary>
    Private Sub frmReferralContact_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim imageResources As New WIC.Common.ResourceManager
            umeAdd.Appearance.Image = imageResources.GetImage(97)
            umeRemove.Appearance.Image = imageResources.GetImage(98)
            umeAdd.Enabled = False
            umeRemove.Enabled = False

            Me.CtlReferralProgramsView.ReferralItems = Me.ReferralItems
            Me.CtlReferralProgramsView.ShowOrganizations = True
            Me.CtlReferralProgramsSelected.ShowOrganizations = True

            Me.CtlReferralProgramsView.Initialize()
            Me.CtlReferralProgramsSelected.Initialize()

            Me.Icon = mResourceManager.GetIcon(4020)

            ' A new referral defaults the date to today. Edit mode rebuilds the selected tree from
            ' SelectedReferrals instead.
            If Me.FormMode = WIC.Windows.Common.FormModeTypeEnum.Create Then
                Me.Text = FormTitleAddMode
                Me.uccReferralDate.Value = Date.Today
            Else

                ' The selected tree starts empty here. It receives only those existing contacts
                ' that can be matched in the full ReferralItems list.
                Me.CtlReferralProgramsSelected.ReferralItems = New ReferralItems
                For Each item As ReferralContactListItem In mSelectedReferrals
                    Dim searchFilters As Filters = New Filters
                    searchFilters.Add(New Filter("ProgramId", OperatorType.Equal, item.ProgramId), ComparerType.[And])
                    searchFilters.Add(New Filter("OrganizationId", OperatorType.Equal, item.OrganizationId), ComparerType.[And])
                    searchFilters.Add(New Filter("ProgramLevel", OperatorType.Equal, item.ProgramLevel), ComparerType.[And])

                    ' Matches on ProgramId, OrganizationId and ProgramLevel together. A contact
                    ' with no match is left out of the tree, but it stays in mSelectedReferrals.
                    Dim tmp As ReferralItems = CType(CType(Me.ReferralItems, BusinessObjectCollection).Search(searchFilters), ReferralItems)
                    If tmp.Count > 0 Then
                        Me.CtlReferralProgramsSelected.ReferralItems.Add(tmp(0))
                    End If

                Next

                Me.Text = FormTitleEditMode

                Me.CtlReferralProgramsSelected.UpdateNodes()
                ' Edit mode expects at least one selected referral. An empty list fails here and
                ' goes to the Catch.
                Me.uccReferralDate.Value = SelectedReferrals(0).ReferralDate

                ' Selecting the first node raises the selected tree's Program_Selected event,
                ' which enables Remove.
                If Me.CtlReferralProgramsSelected.tvReferrals.Nodes.Count > 0 Then
                    Me.CtlReferralProgramsSelected.tvReferrals.SelectedNode = CType(Me.CtlReferralProgramsSelected.tvReferrals.Nodes(0), ProgramTreeNode)
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Picking in the available tree clears the selection in the other tree. Add is enabled only
    ''' for a real item, and Remove is always disabled, so only one button is active at a time.
    ''' </summary>
    Sub CtlReferralProgramsView_Selected(ByVal selectedItem As ReferralItem) Handles CtlReferralProgramsView.Program_Selected

        Try
            Me.CtlReferralProgramsSelected.ClearSelectedNode()

            If selectedItem Is Nothing Then
                umeAdd.Enabled = False
            Else
                umeAdd.Enabled = True
                Me.ReferralItem = selectedItem
            End If

            umeRemove.Enabled = False

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Requires ReferralItem to have been set by a selection in the available tree. Add is enabled
    ''' only after such a selection.
    ''' </summary>
    Private Sub umeAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeAdd.Click
        Try

            Dim searchFilters As New Filters
            searchFilters.Add(New Filter("ProgramId", OperatorType.Equal, Me.ReferralItem.ProgramId), ComparerType.[And])
            searchFilters.Add(New Filter("OrganizationId", OperatorType.Equal, Me.ReferralItem.OrganizationId), ComparerType.[And])
            searchFilters.Add(New Filter("ProgramLevel", OperatorType.Equal, Me.ReferralItem.ProgramLevel), ComparerType.[And])
            ' Because of the IsDeleted filter, only a live contact counts as a duplicate. A
            ' soft-deleted match is revived below instead.
            searchFilters.Add(New Filter("IsDeleted", OperatorType.Equal, False), ComparerType.[And])

            ' For a duplicate, the tree is left unchanged and the user gets an information
            ' message.
            If Not Me.mSelectedReferrals.Contains(searchFilters) Then
                If Me.CtlReferralProgramsSelected.ReferralItems Is Nothing Then
                    Me.CtlReferralProgramsSelected.ReferralItems = New ReferralItems
                End If

                Me.CtlReferralProgramsSelected.ReferralItems.Add(Me.ReferralItem)

                Dim referralItemDeleted As Boolean = False

                ' A match that was flagged deleted is brought back by clearing IsDeleted. This
                ' avoids creating a second contact for the same program, organization and level.
                For Each item As ReferralContactListItem In mSelectedReferrals

                    If item.ProgramId = Me.ReferralItem.ProgramId And _
                           item.OrganizationId = Me.ReferralItem.OrganizationId And _
                           item.ProgramLevel = Me.ReferralItem.ProgramLevel Then

                        If item.IsDeleted Then
                            item.IsDeleted = False
                            referralItemDeleted = True
                        End If

                    End If
                Next

                ' Adds a new item
                If Not referralItemDeleted Then

                    ' Copies the program's and organization's contact details into a new contact.
                    ' ReferralDate and the audit fields are filled in later, by btnOk_Click.
                    Dim newItem As New ReferralContactListItem
                    newItem.Address1 = Me.ReferralItem.OrganizationAddress1
                    newItem.Address2 = Me.ReferralItem.OrganizationAddress2

                    newItem.ProgramId = Me.ReferralItem.ProgramId()
                    newItem.StateWicId = Me.StateWicId()
                    newItem.ProgramLevel = Me.ReferralItem.ProgramLevel
                    newItem.ProgramName = Me.ReferralItem.ProgramName()
                    newItem.OrganizationId = Me.ReferralItem.OrganizationId
                    newItem.OrganizationName = Me.ReferralItem.OrganizationName()
                    newItem.StateCode = Me.ReferralItem.StateCode()

                    newItem.City = Me.ReferralItem.City
                    newItem.ZipCode = Me.ReferralItem.ZipCode
                    newItem.Telephone1 = Me.ReferralItem.Telephone1
                    newItem.Telephone2 = Me.ReferralItem.Telephone2
                    newItem.EmailAddress = Me.ReferralItem.EmailAddress


                    Me.mSelectedReferrals.Add(newItem)

                End If

            Else
                MsgBox(mResourceManager.GetString(10339), MsgBoxStyle.Information, Me.Text)
            End If

            ' The tree is refreshed and both buttons disabled whether or not anything was added,
            ' so the user must select again.
            Me.CtlReferralProgramsSelected.UpdateNodes()

            Me.umeAdd.Enabled = False
            Me.umeRemove.Enabled = False

            CtlReferralProgramsView.Focus()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the available-tree handler. Selecting here clears the other tree, disables Add, and
    ''' enables Remove only for a real item.
    ''' </summary>
    Sub CtlReferralProgramsSelected_Selected(ByVal selectedItem As ReferralItem) Handles CtlReferralProgramsSelected.Program_Selected
        Try
            Me.CtlReferralProgramsView.ClearSelectedNode()
            Me.umeAdd.Enabled = False

            If selectedItem IsNot Nothing Then
                Me.umeRemove.Enabled = True
            Else
                Me.umeRemove.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub umeRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeRemove.Click

        Try
            'removes the item from the selected list
            If Me.CtlReferralProgramsSelected.SelectedNode.ProgramCode <> "R" Then
                ' Only organization nodes are removed. Program nodes, and nodes with ProgramCode
                ' "R", fall through to the refresh with nothing removed.
                If Me.CtlReferralProgramsSelected.SelectedNode.IsOrganizationNode Then

                    Dim searchFilters As Filters = New Filters
                    ' An organization node is found by its parent program's level and its state,
                    ' agency and clinic program ids, plus the node's own OrganizationId.
                    searchFilters.Add(New Filter("ProgramLevel", OperatorType.Equal, Me.CtlReferralProgramsSelected.SelectedNode.Parent.ProgramCode), ComparerType.[And])
                    searchFilters.Add(New Filter("StateProgramId", OperatorType.Equal, Me.CtlReferralProgramsSelected.SelectedNode.Parent.StateProgramId), ComparerType.[And])
                    searchFilters.Add(New Filter("AgencyProgramId", OperatorType.Equal, Me.CtlReferralProgramsSelected.SelectedNode.Parent.AgencyProgramId), ComparerType.[And])
                    searchFilters.Add(New Filter("ClinicProgramId", OperatorType.Equal, Me.CtlReferralProgramsSelected.SelectedNode.Parent.ClinicProgramId), ComparerType.[And])
                    searchFilters.Add(New Filter("OrganizationId", OperatorType.Equal, Me.CtlReferralProgramsSelected.SelectedNode.OrganizationId), ComparerType.[And])

                    Dim foundItems As ReferralItems = CType(CType(Me.CtlReferralProgramsSelected.ReferralItems, BusinessObjectCollection).Search(searchFilters), ReferralItems)
                    ' Takes the first match. The search is expected to find the item, because the
                    ' node was built from this same collection.
                    Me.CtlReferralProgramsSelected.ReferralItems.Remove(foundItems(0))

                    searchFilters = New Filters
                    searchFilters.Add(New Filter("ProgramId", OperatorType.Equal, foundItems.Item(0).ProgramId), ComparerType.[And])
                    searchFilters.Add(New Filter("OrganizationId", OperatorType.Equal, foundItems.Item(0).OrganizationId), ComparerType.[And])
                    searchFilters.Add(New Filter("ProgramLevel", OperatorType.Equal, foundItems.Item(0).ProgramLevel), ComparerType.[And])
                    ' The matching contact is found by the same three keys Add uses. It is taken
                    ' out of mSelectedReferrals entirely rather than flagged IsDeleted.
                    Dim tmp As ReferralContactListItems = CType(CType(Me.mSelectedReferrals, BusinessObjectCollection).Search(searchFilters), ReferralContactListItems)

                    Me.mSelectedReferrals.Remove(tmp(0))
                End If
            End If

            Me.CtlReferralProgramsSelected.UpdateNodes()

            Me.umeAdd.Enabled = False
            Me.umeRemove.Enabled = False

            ' Focus stays on the selected tree while it still has nodes, and otherwise returns to
            ' the available tree.
            If Me.CtlReferralProgramsSelected.NodeCount > 0 Then
                Me.CtlReferralProgramsSelected.Focus()
            Else
                Me.CtlReferralProgramsView.Focus()
            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Steps run in order: validate, drop deleted contacts, stamp common fields, fill audit fields
    ''' on new contacts, save, record the staff task, update cert history, close. A failure at any
    ''' step stops the rest, and the dialog stays open.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            Try
                Verify()

                Dim index As Short
                ' Walks backward so RemoveAt does not shift the indexes still to be visited.
                For index = SelectedReferrals.Count - 1 To 0 Step -1
                    If SelectedReferrals(index).IsDeleted Then
                        SelectedReferrals.RemoveAt(index)
                    End If
                Next

                Dim contactItem As ReferralContactListItem

                ' Every remaining contact gets the entered date, the cert start date, the WIC id,
                ' and the logged-in staff member's agency and clinic.
                For Each contactItem In SelectedReferrals
                    contactItem.ReferralDate = uccReferralDate.Value
                    contactItem.CertStartDate = mCertStartDate
                    contactItem.StateWicId = Me.StateWicId()
                    contactItem.AgencyId = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
                    contactItem.ServiceSiteId = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
                Next

                Dim referralLetterCorrectionsCount As Integer = 0
                For Each contactItem In SelectedReferrals
                    If contactItem.IsNew Then
                        ' For new contacts only, ReferralDate is set to OldReferralDate around
                        ' CopyCurrentKeysToOriginalKeys. That call therefore sees the date the
                        ' form opened with.
                        contactItem.ReferralDate = OldReferralDate
                        contactItem.CreateDate = Date.Now
                        contactItem.CreateUserId = WIC.Common.Utilities.GetModifyUserID
                        contactItem.ModifyDate = contactItem.CreateDate
                        contactItem.ModifyUserId = contactItem.CreateUserId
                        CopyCurrentKeysToOriginalKeys(contactItem)
                        ' Puts the entered date back after the key copy, so the saved value is the
                        ' date the user chose.
                        contactItem.ReferralDate = CType(uccReferralDate.Value, Date)
                        ' Counts new contacts only. Updated and revived ones do not add to the
                        ' staff task total.
                        referralLetterCorrectionsCount += 1
                    End If
                Next

                ' Saves the whole list in one call. The original keys are then synced to the saved
                ' values.
                ServiceAgents.Instance.ParticipantServicesAgent().SaveReferralContacts(SelectedReferrals)
                CopyCurrentKeysToOriginalKeys(SelectedReferrals)

                ' A staff task is recorded only when at least one new contact was created, and its
                ' count is the number created.
                If referralLetterCorrectionsCount <> 0 Then
                    ServiceAgents.Instance.SystemServicesAgent().RecordStaffTask(Utilities.StaffTask.ReferralContact, referralLetterCorrectionsCount)
                End If

                Dim cettHistoryManager As New CertHistoryManager()
                cettHistoryManager.UpdateCertHistory(mParticipant, WIC.Common.Enums.CertStepType.ReferralsOtherPrograms, _
                    WIC.Participant.CertificationStepTypeEnum.Completed, True)

                ' Reached only when validation, the save and the history update all succeed.
                ' Setting it closes the modal dialog.
                Me.DialogResult = DialogResult.OK

            Catch sqlExcep As SqlClient.SqlException
                Dim message As String
                Const EdndToEndCertificationResumed As Integer = 2627
                Const ReferralDateExists As Integer = 50000

                ' Two known database error numbers become business rule messages tied to the date
                ' control. Any other SQL error is rethrown. Both paths end in the outer Catch.
                Select Case CType(sqlExcep.Number, SqlExceptionNumberEnum)
                    Case CType(ReferralDateExists, SqlExceptionNumberEnum)
                        message = WIC.Common.ResourceManager.GetString(10338)
                        RaiseBusinessException(Rule.LevelTypeEnum.ErrorLevel, message, "", CType(uccReferralDate.Tag, String))
                    Case CType(EdndToEndCertificationResumed, SqlExceptionNumberEnum)
                        ' The date label's text is passed in as a format argument for the message.
                        message = WIC.Common.ResourceManager.GetString(10637, New String() {lblDateOfReferral.Text})
                        RaiseBusinessException(Rule.LevelTypeEnum.ErrorLevel, message, "", CType(uccReferralDate.Tag, String))
                    Case Else
                        WIC.Common.Utilities.Rethrow(sqlExcep)
                End Select
            End Try

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub frmReferralContact_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' CDbl turns the stored "13" into the number compared with the key's character code, so
        ' pressing Enter anywhere on the form acts like OK.
        If Asc(e.KeyChar) = CDbl(EnterKey) Then btnOk_Click(sender, e)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes the dialog without saving. Changes already made to mSelectedReferrals by Add and
        ' Remove are not undone.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub CtlReferralProgramsView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CtlReferralProgramsView.Key_Down
        ' Ctrl+Right adds the current selection, but only while Add is enabled, so the same
        ' preconditions as the button apply.
        If e.Control And e.KeyCode = Keys.Right Then
            If Me.umeAdd.Enabled Then
                Me.umeAdd_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub CtlReferralProgramsSelected_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CtlReferralProgramsSelected.Key_Down
        ' Ctrl+Left removes the current selection, but only while Remove is enabled, so a node
        ' must be selected in the selected tree.
        If e.Control And e.KeyCode = Keys.Left Then
            If Me.umeRemove.Enabled Then
                Me.umeRemove_Click(sender, e)
            End If
        End If

    End Sub
End Class
