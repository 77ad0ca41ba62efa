' Lets staff review and issue food benefits for one household. The constructor asks CheckProcess
' for the household members, the members who qualify and their calculated benefit sets. Load
' screens those sets for proration and inactive-item problems, fills the member grid, builds a
' checkbox tree of benefit periods per participant and pre-checks the periods up to a common date.
' User clicks on the tree cascade through helper routines that set mNodeCheckedByCode while they
' work, and the cycle-adjust date, the max-issuances box and prescription edits rerun
' DetermineBenefits and rebuild the tree. TriggerPrint turns the checked periods into a filtered
' copy of the list and then sends an EBT issuance, saves and prints checks, or previews them;
' closing the form always unlocks the household.
Imports Infragistics.Win.UltraWinTree
Imports DRALENIA.BPDS.DataAccess
Imports Wic.FoodInstruments
Imports Wic.Participant
Imports Wic.FoodInstruments.Mapping
Imports Wic.Common.Mapping
Imports Wic.LocalCache
Imports Wic.Common
Imports Wic.Security

Public Class frmChecksIssuance
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Caption for message boxes and exception handling in the constructor, Load and TriggerPrint;
    ''' most event handlers pass Me.Text instead.
    ''' </summary>
    Private Const FormTitle As String = "Issue Benefits"
    ''' <summary>
    ''' Sole node text of the prescription tree when no member in the passed list has any food
    ''' prescription.
    ''' </summary>
    Private Const FoodPrescriptionNotExist As String = "No Food Prescriptions exist for this Household"
    ''' <summary>
    ''' Text of the root node under which each participant's prescriptions are listed.
    ''' </summary>
    Private Const FoodPrescriptionExist As String = "Household Food Prescriptions"
    ''' <summary>
    ''' Put in place of the #MSG# placeholder of resource string 5001, which is shown when the staff
    ''' member lacks both Create and FullControl access to food prescriptions.
    ''' </summary>
    Private Const NoPermissionToAdd As String = "add Food Prescription."

    ''' <summary>
    ''' Same storage the HouseholdId property reads and writes; it must be set before
    ''' GetMembersInfos runs in the constructor.
    ''' </summary>
    Public mHouseholdId As String
    Private mResourceManager As ResourceManager = New ResourceManager
    ''' <summary>
    ''' Working list of qualified members and their benefit sets. DetermineBenefits replaces it,
    ''' CheckForProratedItems and DisplayBenefits prune it, the checks tree is built from it, and
    ''' GetSelectedMemberIssuances reads it to decide what gets issued.
    ''' </summary>
    Private mMemberIssuanceList As New MemberIssuanceList
    Private mBaseFoodCategories As New BaseFoodCategories
    ''' <summary>
    ''' Built in the constructor for the logged-in staff member's clinic and agency. It also holds
    ''' the issuance type, the suggested cutoff date, the cycle-adjust range and the ShowMaxBenefits
    ''' flag that the handlers below read.
    ''' </summary>
    Private mCheckProcess As CheckProcess
    ''' <summary>
    ''' Set when the prescription editor reports a change; the next switch to the Benefits tab
    ''' recalculates benefits and then clears it.
    ''' </summary>
    Private mIsFoodPrescriptionChanged As Boolean
    Private mStatewicid As String
    ''' <summary>
    ''' LDTU of the last instrument set issued to mStatewicid, filled by SetLastCheckLDTU after a
    ''' successful issuance and read by the caller through LastCheckLDTU.
    ''' </summary>
    Private mLastCheckLDTU As DateTime

    'Private lookup lists and fields
    Private mHouseholdMembers As MemberIssuanceList
    ''' <summary>
    ''' Optional participant from the caller; btnEditPrescription_Click reuses it only when its
    ''' StateWicId matches the member being edited and otherwise fetches the participant.
    ''' </summary>
    Private mParticipant As WIC.Participant.Participant


    ''' <summary>
    ''' Copied onto mCheckProcess before each benefits calculation, so a value set after
    ''' construction only affects later recalculations.
    ''' </summary>
    Private mGeneratedNotice4MomOfInfants4IssueBenefits As Boolean = False

    Private mCallingForm As DRALENIA.BPDS.Windows.Forms.Form
    Private mServiceSite As Utilities.ServiceSite
    ''' <summary>
    ''' Becomes True once benefits have been saved or sent; FormClosing passes it to UnlockHousehold
    ''' and it gates the batch issuance update.
    ''' </summary>
    Private mBenefitsIssued As Boolean = False
    ''' <summary>
    ''' Cutoff LDTU of the current calculation; DateTime.MinValue means none is chosen.
    ''' RecalculateAndUpdateBenefits returns early when asked for this same date, and
    ''' DisplayBenefits fills it from the first benefit set while it is still MinValue, because a
    ''' DateTime compared with Nothing is compared with MinValue.
    ''' </summary>
    Private mCurrentLDTU As DateTime = DateTime.MinValue
    ''' <summary>
    ''' True while the constructor, Load or the max-issuances rebuild is setting controls, so the
    ''' radio and calendar handlers do not start a recalculation of their own in the middle.
    ''' </summary>
    Private mIsLoading As Boolean = False
    Private mLocalReferenceData As LocalReferenceData = Nothing

    ''' <summary>
    ''' Written by tvChecks_AfterCheck with the LDTU of a benefit node the user checked, and by
    ''' SyncCheckTreeNodesToDate with its sync date.
    ''' </summary>
    Private mLastCheckedNodeLDTU As DateTime = DateTime.MinValue
    ''' <summary>
    ''' Snapshot of mMemberIssuanceList taken at the end of Load; the To Date radio restores from it
    ''' when the working list's member count no longer matches.
    ''' </summary>
    Private mOrginalMemberIssuanceList As MemberIssuanceList
    ''' <summary>
    ''' Lookup for food item descriptions, used when building prescription text and proration
    ''' messages.
    ''' </summary>
    Private mFoodInfo As New FoodInfo
    Private mLoadOK As Boolean = False
    ''' <summary>
    ''' Set around every CheckedState change made in code, so tvChecks_AfterCheck skips the events
    ''' the cascade raises itself. Without it, every cascaded check would start a new cascade of its
    ''' own.
    ''' </summary>
    Private mNodeCheckedByCode As Boolean = False
    ''' <summary>
    ''' Number of benefit sets shown in the tree, recounted by each DisplayBenefits; zero disables
    ''' issuing and keeps cycle adjustment off in Load and on tab change.
    ''' </summary>
    Private mBenefitCount As Integer = 0
    ''' <summary>
    ''' PrintedFDTU of the first benefit set ever displayed. It is set only while still MinValue, so
    ''' it keeps that first value for the life of the form; EnableCycleAdjustmentGroup checks
    ''' whether its day is past 28.
    ''' </summary>
    Private mfirstPrintedFDTU As DateTime = DateTime.MinValue
    Private mAgencyID As String
    Private mClinicID As String

    ''' <summary>
    ''' Does all the data work before Load: builds CheckProcess, reads the household members, sets
    ''' the issuance type and computes the first benefits. LoadOK is False when CheckProcess sets
    ''' CancelIssuance or anything throws, so the caller can choose not to show the form. mIsLoading
    ''' is left True here and is cleared only in Load's Finally block.
    ''' </summary>
    Public Sub New(ByVal serviceSite As Utilities.ServiceSite, ByVal householdId As String, ByVal stateWicId As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Agency and clinic come from the staff member's location; CheckProcess is bound to them,
        ' and FormClosing uses them again for the batch issuance update.
        mAgencyID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
        mClinicID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
        mCheckProcess = New CheckProcess(mClinicID, mAgencyID)

        ' Image index 0 is used for the household, participant, category and special-date nodes of
        ' the prescription tree, and index 1 for prescription-date nodes, matching the TreeNode
        ' constructors in LoadTreeviewWithPartipantsPrescriptions.
        Dim rsManager As New ResourceManager
        Dim imageList As New ImageList
        imageList.Images.Add(CType(mResourceManager.GetImage(64), Drawing.Image))
        imageList.Images.Add(mResourceManager.GetIcon(4026))
        Me.tvFoodPrescription.ImageList = imageList

        ' Help file path is taken relative to the application's base directory; keyword 6060 is
        ' the one the Benefits tab selects again in utcIssueChecks_SelectedTabChanged.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\Clinic.chm"
        Me.HelpProvider1.SetHelpKeyword(Me, "6060")

        Me.Icon = rsManager.GetIcon(4137)
        ' Wait cursor for the whole load; the Finally block restores it even on the cancel path.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Keeps the radio and calendar handlers from recalculating while the form is first
            ' filled.
            mIsLoading = True

            ' Caption ends with today's date in MM/dd/yyyy form; the max-issuances rebuild sets it
            ' again.
            Me.Text = "Issue Benefits - " + DateTime.Today.ToString("MM/dd/yyyy")

            mServiceSite = serviceSite

            mHouseholdId = householdId
            mStatewicid = stateWicId
            mCheckProcess.ServiceSite = mServiceSite
            ' Pushed before any benefits are computed; at this point the property can only hold
            ' its field default of False, because no caller has had a chance to set it yet.
            mCheckProcess.GeneratedNotice4MomOfInfants4IssueBenefits = Me.GeneratedNotice4MomOfInfants4IssueBenefits
            ' Reads through the HouseholdId property, which only works because mHouseholdId was
            ' assigned a few lines above. The result is kept separately from mMemberIssuanceList
            ' and feeds the member grid.
            mHouseholdMembers = mCheckProcess.GetMembersInfos(HouseholdId)

            'Get the issuance type based on the staff task by the member's clinic.
            Dim member As Member = Wic.ServiceAgents.Instance.ParticipantServicesAgent.GetMember(mStatewicid)
            ' Issuance type comes from the agency and clinic of the member identified by
            ' stateWicId, not from the staff location. It decides whether TriggerPrint takes the
            ' EBT path and whether EnableControls hides the check-only controls.
            mCheckProcess.IssuanceType = mCheckProcess.GetIssuanceTypeFromServiceSite(member.AgencyId, member.ClinicId)
            member = Nothing
            ' Narrows the household to the qualified members; the working list may come back
            ' empty, which later shows the not-eligible message and the No Benefits Available
            ' node.
            mMemberIssuanceList = mCheckProcess.GetQualifiedMembers(mHouseholdMembers, False, False)

            If mMemberIssuanceList.Count > 0 Then
                ' MinValue as cutoff means no manual cycle adjustment, so CheckProcess applies its
                ' own default; DetermineBenefits is skipped on an empty list.
                mMemberIssuanceList = mCheckProcess.DetermineBenefits(mMemberIssuanceList, DateTime.MinValue, False, False)
            End If

            ' Lets long participant error texts wrap over several lines in the checks tree.
            Me.tvChecks.Override.Multiline = Infragistics.Win.DefaultableBoolean.True

            ' CancelIssuance can be raised by the CheckProcess calls above; leaving here keeps
            ' LoadOK False, and the Finally block still restores the cursor.
            If mCheckProcess.CancelIssuance Then
                LoadOK = False
                Exit Sub
            End If

            Me.LoadOK = True
        Catch ex As Exception
            ' Failures are reported and not rethrown, so the caller has only LoadOK to tell that
            ' construction failed.
            LoadOK = False
            Me.HandleException(ex, FormTitle)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#Region "Properties"
    Public Property ServiceSite() As Utilities.ServiceSite
        Set(ByVal Value As Utilities.ServiceSite)
            mServiceSite = Value
        End Set
        Get
            Return mServiceSite
        End Get
    End Property

    Public Property HouseholdId() As String
        Set(ByVal Value As String)
            mHouseholdId = Value
        End Set
        Get
            Return mHouseholdId
        End Get
    End Property

    Public Property StateWicID() As String
        Set(ByVal Value As String)
            mStatewicid = Value
        End Set
        Get
            Return mStatewicid
        End Get
    End Property

    ''' <summary>
    ''' Filled by SetLastCheckLDTU only after a successful issuance; otherwise it keeps its default
    ''' or whatever the caller assigned.
    ''' </summary>
    Public Property LastCheckLDTU() As DateTime
        Get
            Return mLastCheckLDTU
        End Get
        Set(ByVal Value As DateTime)
            mLastCheckLDTU = Value
        End Set
    End Property

    Public Property Participant() As WIC.Participant.Participant
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
        Get
            Return mParticipant
        End Get
    End Property

    ''' <summary>
    ''' Read when benefits are recalculated on the Benefits tab and by the max-issuances rebuild,
    ''' not only in the constructor.
    ''' </summary>
    Public Property GeneratedNotice4MomOfInfants4IssueBenefits() As Boolean
        Get
            Return mGeneratedNotice4MomOfInfants4IssueBenefits
        End Get
        Set(ByVal Value As Boolean)
            mGeneratedNotice4MomOfInfants4IssueBenefits = Value
        End Set
    End Property

    ''' <summary>
    ''' False after a cancelled or failed construction; Load itself never changes it.
    ''' </summary>
    Public Property LoadOK() As Boolean
        Set(ByVal Value As Boolean)
            mLoadOK = Value
        End Set
        Get
            Return mLoadOK
        End Get
    End Property
#End Region

    Public Sub SetCallingForm(ByRef callingForm As DRALENIA.BPDS.Windows.Forms.Form)
        ' Keeps a reference to the form that opened this one.
        mCallingForm = callingForm
    End Sub

    ''' <summary>
    ''' Address labels only make sense for mailed checks; unchecking mailing also clears the labels
    ''' box, so TriggerPrint never makes labels for checks that are not mailed.
    ''' </summary>
    Private Sub chkMailingChecks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMailingChecks.CheckedChanged
        Try
            If Me.chkMailingChecks.Checked Then
                Me.chkGenerateAddressLabels.Enabled = True
            Else
                Me.chkGenerateAddressLabels.Checked = False
                Me.chkGenerateAddressLabels.Enabled = False
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Clicks and AfterSelect both re-evaluate the edit button, so it follows both mouse and
    ''' keyboard selection.
    ''' </summary>
    Private Sub tvFoodPrescription_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvFoodPrescription.Click
        Try
            'Determine whether edit prescription button should be enabled/disabled
            EnableDisableBtnEditPrescription()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Enabled at the end of Load and of the max-issuances rebuild, so it runs once the message
    ''' loop gets to it after those finish. It prints one notice per StateWicId in the
    ''' mother-of-infant list that CheckProcess holds, then clears the CheckProcess flag so the
    ''' notices are not printed again.
    ''' </summary>
    Private Sub timerPrint_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerPrint.Tick
        Try
            If mCheckProcess.mPrintInEligibleMomNotice Then
                timerPrint.Enabled = False
                If Not mCheckProcess.mIneligibleMomsList Is Nothing AndAlso mCheckProcess.mIneligibleMomsList.Count > 0 Then
                    Me.Cursor = Cursors.WaitCursor
                    For i As Integer = 0 To mCheckProcess.mIneligibleMomsList.Count - 1
                        ' List entries are cast to String and passed one at a time, so every
                        ' listed member gets a separate notice.
                        mCheckProcess.PrintNoticeForMotherOfInfantReceivingMoreThanMaxAmountOfFormula(CType(mCheckProcess.mIneligibleMomsList.Item(i), String))
                    Next
                    Me.Cursor = Cursors.Default
                End If
                ' Reset only after the whole list has been printed; an exception part-way through
                ' leaves the flag set.
                mCheckProcess.mPrintInEligibleMomNotice = False
            End If

            ' Disabled whether or not anything was printed, so each enabling gives a single tick.
            timerPrint.Enabled = False
            ' Brings the form back to the front after any printing.
            Me.Focus()
            Me.BringToFront()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Turning To Date on enables the calendar and recalculates from the earliest allowed date; a
    ''' day after the 27th moves to the end of its month, so 3/28/2024 becomes 3/31/2024 while
    ''' 3/27/2024 stays. Clearing mCurrentLDTU first keeps RecalculateAndUpdateBenefits from
    ''' returning early. Turning it off restores the snapshot list when the member counts differ and
    ''' recalculates with MinValue, meaning no manual cutoff.
    ''' </summary>
    Private Sub radToDate_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radToDate.CheckedChanged

        Dim SuggestedCutoffDate As DateTime

        Me.Cursor = Cursors.WaitCursor
        Try
            If radToDate.Checked Then
                uccCycleAdjustDate.Enabled = True
                mCurrentLDTU = DateTime.MinValue
                SuggestedCutoffDate = uciToDateInfo.MinDate
                If SuggestedCutoffDate.Day > 27 Then
                    SuggestedCutoffDate = New DateTime(SuggestedCutoffDate.Year, SuggestedCutoffDate.Month, DateTime.DaysInMonth(SuggestedCutoffDate.Year, SuggestedCutoffDate.Month))
                End If
            Else
                If mMemberIssuanceList.Count <> mOrginalMemberIssuanceList.Count Then
                    mMemberIssuanceList = CType(mOrginalMemberIssuanceList.Copy(), MemberIssuanceList)
                End If
                uccCycleAdjustDate.Enabled = False
                uccCycleAdjustDate.Value = Nothing
                SuggestedCutoffDate = DateTime.MinValue
            End If
            ' While loading, EnableCycleAdjustmentGroup and Load set the controls themselves, so a
            ' recalculation here would only repeat that work.
            If Me.mIsLoading = False Then
                RecalculateAndUpdateBenefits(SuggestedCutoffDate)
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Picking a date in the calendar drop-down is the only way this control starts a
    ''' recalculation, because typing is swallowed by the key handlers below. A day after the 27th
    ''' moves to the end of its month, so 4/29 becomes 4/30 and 2/28/2023 stays 2/28; an empty value
    ''' recalculates nothing.
    ''' </summary>
    Private Sub uccCycleAdjustDate_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccCycleAdjustDate.AfterCloseUp
        Dim targetDate As DateTime
        Me.Cursor = Cursors.WaitCursor
        Try
            If Me.mIsLoading = False Then
                If uccCycleAdjustDate.Value.ToString <> "" Then
                    targetDate = CType(uccCycleAdjustDate.Value, DateTime)
                    If targetDate.Day > 27 Then
                        targetDate = New DateTime(targetDate.Year, targetDate.Month, DateTime.DaysInMonth(targetDate.Year, targetDate.Month))
                    End If
                    RecalculateAndUpdateBenefits(targetDate)
                End If
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Switches CheckProcess between maximum and normal benefits, then repeats the constructor and
    ''' Load steps to rebuild the grid and tree from freshly read members. Unlike the constructor,
    ''' any failure is reported and the form stays open, and the Catch block resets mIsLoading
    ''' because nothing else would.
    ''' </summary>
    Private Sub cbxMaxIssuances_CheckedChanged(sender As Object, e As EventArgs) Handles cbxMaxIssuances.CheckedChanged
        Me.Cursor = Cursors.WaitCursor


        Try
            If cbxMaxIssuances.Checked = True Then
                mCheckProcess.ShowMaxBenefits = True
            Else
                mCheckProcess.ShowMaxBenefits = False
            End If
            If Me.mIsLoading = False Then
                ' The grid's table styles are cleared because DisplayHousehold calls
                ' SetTableStyles, which adds its style again.
                dgHouseholdMemberInfo.TableStyles.Clear()
                tvChecks.Nodes.Clear()

                'Re-Call the methods from frmCheckIssuance Load
                mIsLoading = True

                Me.Text = "Issue Benefits - " + DateTime.Today.ToString("MM/dd/yyyy")

                mCheckProcess.ServiceSite = mServiceSite
                mCheckProcess.GeneratedNotice4MomOfInfants4IssueBenefits = GeneratedNotice4MomOfInfants4IssueBenefits
                mHouseholdMembers = mCheckProcess.GetMembersInfos(HouseholdId)

                Dim member As Member = Wic.ServiceAgents.Instance.ParticipantServicesAgent.GetMember(mStatewicid)
                mCheckProcess.IssuanceType = mCheckProcess.GetIssuanceTypeFromServiceSite(member.AgencyId, member.ClinicId)
                member = Nothing

                mMemberIssuanceList = mCheckProcess.GetQualifiedMembers(mHouseholdMembers, False, False)

                If mMemberIssuanceList.Count > 0 Then
                    mMemberIssuanceList = mCheckProcess.DetermineBenefits(mMemberIssuanceList, DateTime.MinValue, False, False)
                End If

                ' Same order as Load: screen for proration problems, then show the grid and tree,
                ' then set the default checks, so the tree only shows sets that survived
                ' screening.
                CheckForProratedItems()

                Me.DisplayHousehold(mHouseholdMembers)
                Me.DisplayBenefits()

                SyncCheckTreeNodesToDate(mCheckProcess.SuggestedCutoffDate)

                timerPrint.Enabled = True


                ' Unlike Load, this ignores the first-day-of-month rule and the benefit count and
                ' only asks that the tree and the list are not empty.
                If tvChecks.Nodes.Count > 0 AndAlso mMemberIssuanceList.Count > 0 Then
                    EnableCycleAdjustmentGroup(True)
                Else
                    EnableCycleAdjustmentGroup(False)
                End If

                ' While maximum benefits are shown the Issue button stays disabled, so the rebuilt
                ' tree can only be viewed.
                If mCheckProcess.ShowMaxBenefits Then
                    SyncCheckTreeNodesToDate(DateTime.MinValue)
                    btnIssueBenefits.Enabled = False
                Else
                    btnIssueBenefits.Enabled = True
                End If
                ' Cleared only on the normal path here; the Catch block below clears it on
                ' failure.
                mIsLoading = False
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
            mIsLoading = False
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Swallows every key so the date can only be picked from the drop-down, which raises
    ''' AfterCloseUp and the recalculation.
    ''' </summary>
    Private Sub uccCycleAdjustDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccCycleAdjustDate.KeyDown
        Try
            e.Handled = True
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Also swallows character input, because KeyDown alone leaves KeyPress to deliver typed
    ''' characters.
    ''' </summary>
    Private Sub uccCycleAdjustDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uccCycleAdjustDate.KeyPress
        Try
            e.Handled = True
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Finishes what the constructor began, on the data it already computed: screens sets, shows
    ''' the member grid and the checks tree, pre-checks a common range, starts the notice timer and
    ''' takes the snapshot used by the To Date radio. Any exception closes the form before it is
    ''' reported.
    ''' </summary>
    Private Sub frmCheckIssuance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.mIsLoading = True

            ' Runs before DisplayBenefits so that cleared sets, error texts and deleted all-zero
            ' sets are what the tree shows.
            CheckForProratedItems()

            Me.DisplayHousehold(mHouseholdMembers)
            Me.DisplayBenefits()

            ' After this every benefit node carries the default check state; the argument is
            ' replaced inside whenever the tree has nodes.
            SyncCheckTreeNodesToDate(mCheckProcess.SuggestedCutoffDate)

            ' The notice printing waits until Load has returned.
            timerPrint.Enabled = True
            ' The snapshot is taken after screening and display, so it already lacks the sets and
            ' direct-ship items they removed.
            mOrginalMemberIssuanceList = Me.mMemberIssuanceList.Copy()

            ' Cycle adjustment is offered only when benefits need not start on the first of the
            ' month and at least one benefit set is shown; this call overrides the group state
            ' that EnableControls set while the tree was built.
            If Not BusinessRules.GetBenefitsStartOnFirstDayOfMonth AndAlso tvChecks.Nodes.Count > 0 AndAlso Me.mMemberIssuanceList.Count > 0 And Me.mBenefitCount > 0 Then
                Me.EnableCycleAdjustmentGroup(True)
            Else
                EnableCycleAdjustmentGroup(False)
            End If

            ' The tree was rebuilt, so the Edit First Set button has to reflect the current
            ' selection again.
            Me.ToggleEditFirstSet()
        Catch ex As Exception
            Me.Close()
            Me.HandleException(ex, FormTitle)
        Finally
            ' Clears the flag the constructor left set, on success or failure.
            Me.mIsLoading = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close, whether issued, cancelled or failed, so the household lock is always
    ''' released; mBenefitsIssued tells the unlock call whether anything was issued.
    ''' </summary>
    Private Sub frmChecksIssuance_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Wic.ServiceAgents.Instance.ParticipantServicesAgent.UnlockHousehold(Me.mHouseholdId, Me.mBenefitsIssued)

        ' The batch issuance update runs only when something was actually issued and the business
        ' rule enables batch issuance.
        If Me.mBenefitsIssued AndAlso BusinessRules.UsesBatchIssuance Then
            Dim validator As BenefitValidatorSp = New BenefitValidatorSp()
            validator.UpdateBatchIssueResolution(mAgencyID, mClinicID, Me.mHouseholdId)
        End If

    End Sub

    Private Sub tvFoodPrescription_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvFoodPrescription.AfterSelect
        Try
            'Determine whether edit prescription button should be enabled/disabled
            EnableDisableBtnEditPrescription()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Tree levels are 0 for the household root or the no-prescriptions node, 1 for a participant,
    ''' 2 for a prescription date, 3 for a food category and 4 for a special date. Every node at
    ''' levels 2 to 4 carries its prescription in Tag, so any of them resolves to it; editing is
    ''' allowed only when that prescription's date is today or later.
    ''' </summary>
    Private Sub EnableDisableBtnEditPrescription()
        Dim treeNodeTemp As TreeNode
        Dim foodPrescriptionTemp As FoodPrescription

        If tvFoodPrescription.SelectedNode Is Nothing Then
            btnEditPrescription.Enabled = False
        Else
            treeNodeTemp = tvFoodPrescription.SelectedNode
            ' Read before the level test; nodes at levels 0 and 1 carry no prescription, so the
            ' value is simply not used for them.
            foodPrescriptionTemp = treeNodeTemp.Tag
            Select Case treeNodeTemp.Level
                Case 0, 1
                    btnEditPrescription.Enabled = False
                    Exit Select

                Case 2, 3, 4

                    If (foodPrescriptionTemp.PrescriptionDate >= Today) Then
                        btnEditPrescription.Enabled = True
                    Else
                        btnEditPrescription.Enabled = False
                    End If

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Finds the prescription behind the selected node and opens it in the editor. Requires Create
    ''' or FullControl access on food prescriptions. Benefits are not recalculated here; a reported
    ''' change only raises mIsFoodPrescriptionChanged for the next Benefits tab visit, and the
    ''' prescription tree is rebuilt whatever the dialog returns.
    ''' </summary>
    Private Sub btnEditPrescription_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditPrescription.Click
        Dim foodPrescriptionTemp As FoodPrescription
        Dim participantMemberIssuance As MemberIssuance
        Dim tempFoodPrescription As FoodPrescription
        Me.Cursor = Cursors.WaitCursor
        Try

            If Not (WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.FoodPrescriptions) Or WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.FullControl, FeatureTypeEnum.FoodPrescriptions)) Then
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", NoPermissionToAdd), MsgBoxStyle.Exclamation, FormTitle)
                Exit Sub
            End If
            ' The button is enabled only for nodes at levels 2 to 4, so the selected node's Tag is
            ' a FoodPrescription by the time this runs.
            Dim treeNodeTemp As TreeNode = tvFoodPrescription.SelectedNode

            If mMemberIssuanceList IsNot Nothing Then
                For Each participantMemberIssuance In mMemberIssuanceList
                    'After selecting a specific Food Prescription from treeview
                    foodPrescriptionTemp = treeNodeTemp.Tag()
                    ' The member is matched on the prescription's StateWicId.
                    If foodPrescriptionTemp.StateWicId = participantMemberIssuance.StateWicId Then
                        'Find the MemberIssuance corresponding to that Food Prescription
                        For Each tempFoodPrescription In participantMemberIssuance.FoodPrescriptions
                            'Check to see which participant's corresponding to the food prescription
                            If tempFoodPrescription.PrescriptionDate = foodPrescriptionTemp.PrescriptionDate Then
                                Dim prescriptionParticipant As WIC.Participant.Participant
                                If mParticipant Is Nothing OrElse mParticipant.StateWicId <> participantMemberIssuance.StateWicId Then
                                    prescriptionParticipant = Wic.ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(participantMemberIssuance.StateWicId)
                                Else
                                    prescriptionParticipant = mParticipant
                                End If
                                'Call Food Prescription form if the above condition is satisfied
                                Dim frmFoodPrescription As New frmFoodPrescription2(False, prescriptionParticipant, tempFoodPrescription, False, False, True)
                                Dim dlgResult As DialogResult = frmFoodPrescription.ShowDialog()

                                If dlgResult = System.Windows.Forms.DialogResult.OK Then

                                    If frmFoodPrescription.IsFoodPrescriptionChanged Then
                                        Me.mIsFoodPrescriptionChanged = True
                                    End If
                                End If
                            End If
                        Next
                    End If
                Next
            End If
            ' The rebuild fetches every participant again through the service agent, so edits
            ' saved in the dialog show up.
            LoadTreeviewWithPartipantsPrescriptions(mMemberIssuanceList)
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Sets the help keyword for the chosen tab. Entering Benefits either recalculates after
    ''' prescription edits or only resets the issuing controls; entering Food Prescription builds
    ''' that tree once and disables issuing, since benefits are issued only from the Benefits tab.
    ''' </summary>
    Private Sub utcIssueChecks_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles utcIssueChecks.SelectedTabChanged
        'This event occurs when the user clicks on a tab.
        Try
            If utcIssueChecks.SelectedTab Is Me.utpFoodPrescription.Tab Then
                Me.HelpProvider1.SetHelpKeyword(Me, "6770")
            ElseIf utcIssueChecks.SelectedTab Is Me.utpIssueChecks.Tab Then
                Me.HelpProvider1.SetHelpKeyword(Me, "6060")
            End If

            If utcIssueChecks.SelectedTab.Text = "Benefits" Then
                If mIsFoodPrescriptionChanged Then
                    Dim hshPackageSizes As New Hashtable

                    mCheckProcess.GeneratedNotice4MomOfInfants4IssueBenefits = Me.GeneratedNotice4MomOfInfants4IssueBenefits
                    ' The recalculation is wrapped in two RetainPackageSizes calls sharing the
                    ' same hashtable, True before DetermineBenefits and False after.
                    mCheckProcess.RetainPackageSizes(mMemberIssuanceList, hshPackageSizes, True)
                    mCheckProcess.DetermineBenefits(mMemberIssuanceList, DateTime.MinValue, False, True)
                    mCheckProcess.RetainPackageSizes(mMemberIssuanceList, hshPackageSizes, False)
                    mIsFoodPrescriptionChanged = False

                    ' Rebuilds the tree and resets the default checks from the new suggested
                    ' cutoff.
                    DisplayBenefits()
                    SyncCheckTreeNodesToDate(mCheckProcess.SuggestedCutoffDate)
                Else
                    ' A single top-level node with no Tag is the No Benefits Available
                    ' placeholder, since participant nodes are tagged with their StateWicId; VB's
                    ' string comparison treats a Nothing Tag as equal to the empty string.
                    If tvChecks.Nodes.Count = 1 Then
                        If tvChecks.Nodes(0).Tag = "" Then
                            EnableControls(False, True)
                        Else
                            EnableControls(True, True)
                        End If
                    Else
                        EnableControls(True, True)
                    End If
                End If

                ' Same condition as in Load, so cycle adjustment depends on the first-day rule and
                ' the benefit count here too.
                If Not BusinessRules.GetBenefitsStartOnFirstDayOfMonth AndAlso tvChecks.Nodes.Count > 0 AndAlso Me.mMemberIssuanceList.Count > 0 And Me.mBenefitCount > 0 Then
                    EnableCycleAdjustmentGroup(True)
                Else
                    EnableCycleAdjustmentGroup(False)
                End If
            Else
                ' Clearing the selection leaves the edit button disabled until the user picks a
                ' prescription node.
                tvFoodPrescription.SelectedNode = Nothing
                ' The prescription tree is built only on the first visit; later visits keep it as
                ' btnEditPrescription_Click left it.
                If tvFoodPrescription.Nodes.Count = 0 Then
                    DisplayPrescriptions(mHouseholdMembers)
                End If

                EnableControls(False, True)

                EnableDisableBtnEditPrescription()
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Enables the To Date radio and the calendar range only when the caller asks and CheckProcess
    ''' permits manual cycle adjustment. Whatever branch runs, the calendar itself is usable only
    ''' while To Date is checked, and an unchecked radio always empties it.
    ''' </summary>
    Private Sub EnableCycleAdjustmentGroup(ByVal enableToDate As Boolean)
        Dim firstDate As DateTime
        If enableToDate AndAlso mCheckProcess.CanManuallyCycleAdjust Then
            'Set and enable the calendar combo
            radToDate.Enabled = True

            ' The allowed dates come straight from the CheckProcess cycle-adjust range.
            uciToDateInfo.MaxDate = mCheckProcess.CycleAdjustRange.EndDate
            uciToDateInfo.MinDate = mCheckProcess.CycleAdjustRange.StartDate

            ' firstDate is actually the last day of the minimum date's month; with MinDate
            ' 1/15/2024 it is 1/31/2024.
            firstDate = New DateTime(uciToDateInfo.MinDate.Year, uciToDateInfo.MinDate.Month, DateTime.DaysInMonth(uciToDateInfo.MinDate.Year, uciToDateInfo.MinDate.Month))

            ' When the first printed FDTU falls after the 28th and the range ends on that
            ' month-end, the limit moves to the 27th of the next month; for instance MinDate
            ' 1/15/2024 and range end 1/31/2024 give MaxDate 2/27/2024.
            If Me.mfirstPrintedFDTU.Day > 28 Then
                If mCheckProcess.CycleAdjustRange.EndDate = firstDate Then
                    uciToDateInfo.MaxDate = New DateTime(uciToDateInfo.MinDate.AddMonths(1).Year, uciToDateInfo.MinDate.AddMonths(1).Month, 27)
                End If
            End If

            ' A cutoff already chosen is kept in the calendar; otherwise an empty, MinValue or
            ' out-of-range value is replaced by the range start.
            If mCurrentLDTU <> DateTime.MinValue Then
                uccCycleAdjustDate.Value = mCurrentLDTU
            Else
                If uccCycleAdjustDate.Value Is Nothing OrElse uccCycleAdjustDate.Value Is DBNull.Value OrElse uccCycleAdjustDate.Value = DateTime.MinValue OrElse uccCycleAdjustDate.Value < mCheckProcess.CycleAdjustRange.StartDate OrElse uccCycleAdjustDate.Value > mCheckProcess.CycleAdjustRange.EndDate Then
                    uccCycleAdjustDate.Value = mCheckProcess.CycleAdjustRange.StartDate
                End If
            End If

        Else
            radToDate.Enabled = False
            uccCycleAdjustDate.Enabled = False
            uccCycleAdjustDate.Value = Nothing

        End If

        ' Runs for both branches, so a just-enabled group still leaves the calendar disabled until
        ' the user picks To Date.
        If radToDate.Checked Then
            uccCycleAdjustDate.Enabled = True
        Else
            uccCycleAdjustDate.Enabled = False
            uccCycleAdjustDate.Value = Nothing


        End If
    End Sub
    ''' <summary>
    ''' Switches the issuing controls on or off according to flag; handleTreeview decides whether
    ''' the checks tree is enabled along with them. In EBT mode the preview, mailing and label
    ''' controls are hidden in both cases. The call to EnableCycleAdjustmentGroup ignores the
    ''' first-day rule, so callers that apply it, such as Load, call that method again afterwards.
    ''' </summary>
    Private Sub EnableControls(ByVal flag As Boolean, ByVal handleTreeview As Boolean)
        If mCheckProcess.IssuanceType = CheckProcess.IssuanceTypeEnum.EBT Then
            If flag Then
                btnIssueBenefits.Enabled = True
                btnPreviewCheck.Enabled = False
                btnPreviewCheck.Visible = False

                chkMailingChecks.Enabled = False
                chkMailingChecks.Visible = False

                chkGenerateAddressLabels.Enabled = False
                chkGenerateAddressLabels.Visible = False

                If handleTreeview Then
                    tvChecks.Enabled = True
                End If

                ' Only asks to enable the group; EnableCycleAdjustmentGroup still requires
                ' CheckProcess to permit manual adjustment.
                EnableCycleAdjustmentGroup(True)
            Else
                btnIssueBenefits.Enabled = False
                btnPreviewCheck.Enabled = False
                chkMailingChecks.Enabled = False
                chkGenerateAddressLabels.Enabled = False

                If handleTreeview Then
                    tvChecks.Enabled = False
                End If
                btnEditFirstSet.Enabled = False
                chkGenerateAddressLabels.Visible = False
                chkMailingChecks.Visible = False
                btnPreviewCheck.Visible = False
                EnableCycleAdjustmentGroup(False)
            End If
        Else
            If flag Then
                btnIssueBenefits.Enabled = True
                btnPreviewCheck.Enabled = True
                chkMailingChecks.Enabled = True

                ' Labels stay disabled unless mailing is checked, the same rule
                ' chkMailingChecks_CheckedChanged keeps.
                If chkMailingChecks.Checked Then
                    chkGenerateAddressLabels.Enabled = True
                End If

                If handleTreeview Then
                    tvChecks.Enabled = True
                End If

                EnableCycleAdjustmentGroup(True)
            Else
                btnIssueBenefits.Enabled = False
                btnPreviewCheck.Enabled = False
                EnableCycleAdjustmentGroup(False)
                chkMailingChecks.Enabled = False
                chkGenerateAddressLabels.Enabled = False

                If handleTreeview Then
                    tvChecks.Enabled = False
                End If

                btnEditFirstSet.Enabled = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the editor for the first benefit set of a participant and writes the result back into
    ''' the list. The node's Parent.Index picks the member and its own Index picks the set, which
    ''' works because DisplayBenefits keeps the list in tree order and each member's sets in LDTU
    ''' order. ToggleEditFirstSet enables the button only for a checked set node at index 0.
    ''' </summary>
    Private Sub btnEditFirstSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditFirstSet.Click
        Dim frmChecksEditFirst As frmChecksEditFirst
        Dim bIssueN As BenefitsIssuance
        Me.Cursor = Cursors.WaitCursor
        Try
            frmChecksEditFirst = New frmChecksEditFirst
            bIssueN = mMemberIssuanceList.Item(Me.tvChecks.SelectedNodes. _
                                               Item(0).Parent.Index). _
                                               BenefitsIssuanceSet.Item(Me.tvChecks.SelectedNodes.Item(0).Index)
            frmChecksEditFirst.BenefitsIssuance = bIssueN

            If frmChecksEditFirst.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim benefitsIssue As BenefitsIssuance = frmChecksEditFirst.BenefitsIssuance
                Dim bType As String = ""
                ' Package size codes map to labels: "0" Full, "1" Three Fourth, "2" Half, "3"
                ' Quarter; any other code leaves the label empty.
                Select Case benefitsIssue.PackageSize
                    Case "0"
                        bType = "Full"
                    Case "2"
                        bType = "Half"
                    Case "3"
                        bType = "Quarter"
                    Case "1"
                        bType = "Three Fourth"
                End Select
                Me.tvChecks.SelectedNodes.Item(0).Tag = benefitsIssue
                'Split the node into normal and revised nodes
                If DateDiff(DateInterval.Day, benefitsIssue.PrintedFDTU, benefitsIssue.FDTU) <> 0 Then
                    Me.tvChecks.SelectedNodes.Item(0).Text = "<" + CStr(bIssueN.PrintedFDTU) + ">" + CStr(benefitsIssue.FDTU) + "-" + CStr(benefitsIssue.LDTU) + " " + bType
                    Me.tvChecks.SelectedNodes.Item(0).Override.NodeAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                Else
                    Me.tvChecks.SelectedNodes.Item(0).Text = CStr(benefitsIssue.FDTU) + "-" + CStr(benefitsIssue.LDTU) + " " + bType
                End If
                ' Writing back at the same position keeps later recalculations and
                ' GetSelectedMemberIssuances working on the edited set.
                Me.mMemberIssuanceList.Item(Me.tvChecks.SelectedNodes. _
                                               Item(0).Parent.Index). _
                                               BenefitsIssuanceSet.Item(Me.tvChecks.SelectedNodes.Item(0).Index) = benefitsIssue

                frmChecksEditFirst.Dispose()
                ' A changed package size can change proration, so the member is screened again,
                ' the tree rebuilt and the default checks restored, which also discards any manual
                ' checks.
                CheckForProratedItems()
                Me.DisplayBenefits()
                SyncCheckTreeNodesToDate(mCheckProcess.SuggestedCutoffDate)
            Else
                frmChecksEditFirst.Dispose()
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' A user check cascades through the tree: children follow the new state, checking a set also
    ''' checks every earlier set of that participant, and unchecking a set unchecks every later one.
    ''' With sets for January, February and March, checking March checks all three and unchecking
    ''' January clears all three, so the issued periods always run on from the first. Events raised
    ''' by the cascade itself are ignored through mNodeCheckedByCode.
    ''' </summary>
    Private Sub tvChecks_AfterCheck(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTree.NodeEventArgs) Handles tvChecks.AfterCheck
        'Confirms if benefit can be issued for a particular FDTU-LDTU. When any of the checkboxes (tree node) is checked
        If Not mNodeCheckedByCode Then
            If e.TreeNode.Nodes.Count > 0 Then
                ' For direct-ship item children only unchecking passes down, so checking a set
                ' never selects direct shipment by itself.
                CheckAllChildNodes(e.TreeNode, e.TreeNode.CheckedState)
            End If

            If TypeOf e.TreeNode.Tag Is BenefitsIssuance Then
                mLastCheckedNodeLDTU = CType(e.TreeNode.Tag, BenefitsIssuance).LDTU
            End If

            If e.TreeNode.CheckedState = CheckState.Checked Then
                ' On an item node this climbs to its parent set and checks the earlier sets of
                ' that participant.
                CheckAllPrevNodes(e.TreeNode, e.TreeNode.CheckedState)
            Else
                If TypeOf e.TreeNode.Tag Is BenefitsIssuance Or TypeOf e.TreeNode.Tag Is BenefitsIssuanceItem Then
                    ' Unchecking an item does not change its item siblings, because
                    ' CheckAllNextNodes leaves item nodes alone.
                    CheckAllNextNodes(e.TreeNode, e.TreeNode.CheckedState)
                End If
            End If

            ' Recomputes the checkbox of the participant and of every ancestor after the cascade.
            UpdateParentNode(e.TreeNode)

            ' Makes the clicked node the only selection so ToggleEditFirstSet judges the node that
            ' just changed.
            Me.tvChecks.SelectedNodes.Clear()
            e.TreeNode.Selected = True
            Me.tvChecks.ActiveNode = e.TreeNode

            ToggleEditFirstSet()
        End If
    End Sub

    Private Sub tvChecks_AfterSelect(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTree.SelectEventArgs) Handles tvChecks.AfterSelect
        ToggleEditFirstSet()
    End Sub


    ''' <summary>
    ''' The button is enabled only for a checked node at index 0 that shows left image 2, which
    ''' DisplayBenefits gives only to benefit set nodes, and whose Tag is not "Error"; so only a
    ''' participant's first set can be edited.
    ''' </summary>
    Private Sub ToggleEditFirstSet()
        If Me.tvChecks.SelectedNodes.Count > 0 AndAlso Me.tvChecks.SelectedNodes.Item(0).Tag.ToString <> "Error" AndAlso Me.tvChecks.SelectedNodes.Item(0).LeftImages.Count > 0 AndAlso Me.tvChecks.SelectedNodes.Item(0).LeftImages(0) = 2 AndAlso Me.tvChecks.SelectedNodes.Item(0).Index = 0 AndAlso Me.tvChecks.SelectedNodes.Item(0).CheckedState = CheckState.Checked Then
            Me.btnEditFirstSet.Enabled = True
        Else
            Me.btnEditFirstSet.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Handles both Issue and Preview. In EBT mode the EBT path runs for either button, although
    ''' the preview button is hidden there; otherwise the button name picks issue or preview. Issue
    ''' is disabled during the work, and the Finally block re-enables it unless an EBT
    ''' establish-benefits code was returned.
    ''' </summary>
    Private Sub TriggerPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIssueBenefits.Click, btnPreviewCheck.Click
        Dim membersToIssue As MemberIssuanceList
        Dim beforeFoodInstrumentIssuanceList As FoodInstrumentIssuanceList = Nothing
        Dim btnClick As String
        Dim estmessageSent As Boolean = False
        Dim validnofollowup As Boolean = False
        Me.Cursor = Cursors.WaitCursor
        btnIssueBenefits.Enabled = False

        Try
            btnClick = LCase(CType(sender, Button).Name)
            ' Only checked benefit sets come back, each on a copy of its member; an empty result
            ' means nothing is checked.
            membersToIssue = Me.GetSelectedMemberIssuances()
            If membersToIssue.Count = 0 Then
                MessageBox.Show("No benefits are selected.  Please select at least one benefit to issue.", frmChecksIssuance.FormTitle, System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If (mCheckProcess.IssuanceType = CheckProcess.IssuanceTypeEnum.EBT) Then
                ' False selects the non-preview distribution; the preview branch passes True.
                beforeFoodInstrumentIssuanceList = mCheckProcess.DistributeFoodInstrumentsForHousehold(membersToIssue, False)
                If beforeFoodInstrumentIssuanceList.HasDirectShipItems Then
                    Using frmDirectShipItems As New frmDirectShippedItems(beforeFoodInstrumentIssuanceList, False)
                        frmDirectShipItems.ShowDialog()
                        Select Case frmDirectShipItems.DialogResult
                            Case System.Windows.Forms.DialogResult.OK
                                beforeFoodInstrumentIssuanceList = frmDirectShipItems.FoodInstrumentIssuanceList
                            Case Else
                                ' If the user cancels the direct-ship dialog, issuance stops only
                                ' when the list still has direct-ship items.
                                If beforeFoodInstrumentIssuanceList.HasDirectShipItems Then
                                    Exit Sub
                                End If
                        End Select
                    End Using
                End If

                Dim directShipOnlyIssuances As FoodInstrumentIssuanceList
                ' The direct-ship issuances are returned separately and are saved and printed
                ' further down, only after the EBT step succeeds.
                directShipOnlyIssuances = BenefitsHelper.SplitDirectShipmentIssuances(beforeFoodInstrumentIssuanceList)
                validnofollowup = False

                If Not beforeFoodInstrumentIssuanceList Is Nothing AndAlso beforeFoodInstrumentIssuanceList.Count > 0 Then
                    Dim frmEBTIssuance As New frmEBTIssuance

                    'lets display the Issued message for EBT EBTBenefitMessageMode.Issued = 2
                    frmEBTIssuance.EBTIssuanceMode = WIC.Common.Utilities.EBTBenefitMessageMode.Issued
                    frmEBTIssuance.OrginalFIIssuanceList = beforeFoodInstrumentIssuanceList
                    ' The milk-aggregated list is given to the dialog and is also converted into
                    ' the table the EBTIssuance is built from.
                    frmEBTIssuance.AggregatedFIIssuanceList = mCheckProcess.AggregateMilkToGallons(beforeFoodInstrumentIssuanceList)
                    frmEBTIssuance.EBTIssuance = New EBTIssuance(mCheckProcess.ConvertFIIssuanceListToEBTIssuanceAggregatedTable(frmEBTIssuance.AggregatedFIIssuanceList))
                    Dim result As System.Windows.Forms.DialogResult = frmEBTIssuance.ShowDialog()

                    ' The establish-benefits code only sets estmessageSent, so the form stays open
                    ' with Issue disabled; the external-card code counts as success. Any other
                    ' code saves nothing and leaves the form open with Issue enabled again.
                    If frmEBTIssuance.SendReturnCode = WIC.Common.Utilities.EBTIssuanceReturnCode.EstablishBenefitsNoFollowupTraining Then
                        estmessageSent = True
                    ElseIf frmEBTIssuance.SendReturnCode = WIC.Common.Utilities.EBTIssuanceReturnCode.SendEBTMessageExternalCardIssuanceChanged Then
                        validnofollowup = True
                        'tests if direct Ship Issuances should be saved
                    End If
                Else
                    ' With nothing left for EBT after the split, the step counts as successful.
                    validnofollowup = True
                End If

                ' Direct-ship orders are saved and printed only on success;
                ' SaveFoodInstrumentIssuances returns the saved list that is then printed.
                If ((directShipOnlyIssuances.Count > 0) And validnofollowup) Then
                    directShipOnlyIssuances = Wic.ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentIssuances(directShipOnlyIssuances, False)
                    mCheckProcess.PrintDirectShipOrdersAndReceipts(directShipOnlyIssuances)
                End If

                If validnofollowup Then
                    ' On success the caller receives OK, LastCheckLDTU is recorded and
                    ' mBenefitsIssued lets FormClosing report the issuance to the unlock call.
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK

                    Me.SetLastCheckLDTU(beforeFoodInstrumentIssuanceList)
                    mBenefitsIssued = True
                    Me.Close()
                End If

            ElseIf btnClick.ToUpper = "btnIssueBenefits".ToUpper Then

                ' The mailed flag follows the checkbox and is set before distribution.
                If chkMailingChecks.Checked Then
                    mCheckProcess.Mailed = True
                Else
                    mCheckProcess.Mailed = False
                End If

                beforeFoodInstrumentIssuanceList = mCheckProcess.DistributeFoodInstrumentsForHousehold(membersToIssue, False)

                ' An empty distribution skips saving and printing, but the form still closes with
                ' OK while mBenefitsIssued stays False.
                If beforeFoodInstrumentIssuanceList.Count > 0 Then
                    If beforeFoodInstrumentIssuanceList.HasDirectShipItems Then

                        Using frmDirectShipItems As New frmDirectShippedItems(beforeFoodInstrumentIssuanceList, False)
                            frmDirectShipItems.ShowDialog()


                            Select Case frmDirectShipItems.DialogResult
                                Case System.Windows.Forms.DialogResult.OK
                                    beforeFoodInstrumentIssuanceList = frmDirectShipItems.FoodInstrumentIssuanceList
                                Case Else
                                    ' Cancelling the direct-ship dialog here always stops the
                                    ' issuance, with nothing saved and the form still open.
                                    Exit Sub
                            End Select
                        End Using

                    End If

                    ' Saved before printing; the returned list replaces the working one and is
                    ' what printing, the signature form, LastCheckLDTU and direct-ship printing
                    ' use.
                    beforeFoodInstrumentIssuanceList = Wic.ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentIssuances(beforeFoodInstrumentIssuanceList, False)
                    mCheckProcess.PrepareForPrint(beforeFoodInstrumentIssuanceList)

                    If chkGenerateAddressLabels.Checked Then
                        ' Labels are generated for the first selected member only.
                        mCheckProcess.GenerateAddressLabels(membersToIssue.Item(0).StateWicId, True)
                    End If

                    mCheckProcess.PrintFoodInstruments(False)

                    ' Records the staff task with the number of issuances saved.
                    Wic.ServiceAgents.Instance.SystemServicesAgent.RecordStaffTask(CStr(Utilities.StaffTask.ChecksIssued), beforeFoodInstrumentIssuanceList.Count)

                    ' The signature is captured in a modal form after printing and before the
                    ' direct-ship documents print.
                    Dim getSignature As New frmCaptureSignature()
                    getSignature.StateWicId = mStatewicid
                    getSignature.FoodInstrumentIssuanceList = beforeFoodInstrumentIssuanceList
                    getSignature.ShowDialog()
                    getSignature.Dispose()

                    Me.SetLastCheckLDTU(beforeFoodInstrumentIssuanceList)

                    mCheckProcess.PrintDirectShipOrdersAndReceipts(beforeFoodInstrumentIssuanceList)
                    mBenefitsIssued = True

                End If
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Else

                ' Preview uses the same mailed flag but distributes with True and prints with
                ' True; nothing is saved and the form stays open.
                If chkMailingChecks.Checked Then
                    mCheckProcess.Mailed = True
                Else
                    mCheckProcess.Mailed = False
                End If

                beforeFoodInstrumentIssuanceList = mCheckProcess.DistributeFoodInstrumentsForHousehold(membersToIssue, True)

                If beforeFoodInstrumentIssuanceList.Count > 0 Then
                    mCheckProcess.PrepareForPrint(beforeFoodInstrumentIssuanceList)
                    mCheckProcess.PrintFoodInstruments(True)
                End If
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
            ' A failure whose message contains "file could not be found" is treated as an
            ' issuance: mBenefitsIssued is set and the form closes.
            If ex.Message.Contains("file could not be found") Then
                mBenefitsIssued = True
                Me.Close()
            End If
        Finally
            Me.Cursor = Cursors.Default
            ' estmessageSent is True only for the EBT establish-benefits return code.
            If estmessageSent = False Then
                btnIssueBenefits.Enabled = True
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Finds the first issuance whose first instrument set belongs to mStatewicid and takes the
    ''' LastUseDate of its last set; sets ending 1/31, 2/29 and 3/31 give 3/31. Issuances for other
    ''' members are skipped, and if none match mLastCheckLDTU keeps its value.
    ''' </summary>
    Private Sub SetLastCheckLDTU(ByVal foodInstrumentIssuanceList As FoodInstrumentIssuanceList)
        Dim mFoodInstrumentIssue As FoodInstrumentIssuance

        Dim fdtu As DateTime
        Dim lastinst As Integer
        For Each mFoodInstrumentIssue In foodInstrumentIssuanceList
            If mFoodInstrumentIssue.FoodInstrumentSets.Count > 0 AndAlso mFoodInstrumentIssue.FoodInstrumentSets.Item(0).StateWicId = mStatewicid Then
                lastinst = mFoodInstrumentIssue.FoodInstrumentSets.Count - 1
                fdtu = CType(mFoodInstrumentIssue.FoodInstrumentSets.Item(lastinst).LastUseDate, DateTime)
                Me.mLastCheckLDTU = fdtu
                Exit For
            End If
        Next
    End Sub

    Private Function CurrentLocalReferenceData() As LocalReferenceData
        ' Creates the instance on first use and returns the same one afterwards.
        If mLocalReferenceData Is Nothing Then mLocalReferenceData = New LocalReferenceData
        Return mLocalReferenceData
    End Function

    ''' <summary>
    ''' Rebuilds the prescription tree from scratch. The passed list only decides whether any
    ''' prescriptions exist; the nodes come from each participant fetched again through the service
    ''' agent, and members that are not found or have no prescriptions are left out. Prescriptions
    ''' are listed newest first, and every node below a prescription carries it in Tag so
    ''' EnableDisableBtnEditPrescription can read it at levels 2 to 4.
    ''' </summary>
    Private Sub LoadTreeviewWithPartipantsPrescriptions(ByVal HouseholdMembers As MemberIssuanceList)
        Dim parentHousehold As TreeNode
        Dim householdparticipant As MemberIssuance
        Dim participant As WIC.Participant.Participant
        Dim participantTreeNode As TreeNode
        Dim categoryTreeNode As TreeNode
        Dim foodPrescriptionTemp As FoodPrescription
        Dim foodPrescriptionItemTemp As FoodPrescriptionItem
        Dim foodPrescriptionTreeNode As TreeNode
        Dim specialDateTreeNode As TreeNode

        Try
            tvFoodPrescription.Nodes.Clear()
            btnEditPrescription.Enabled = False

            If CheckIfFoodPrescriptionsExist(HouseholdMembers) = False Then
                tvFoodPrescription.Nodes.Add(FoodPrescriptionNotExist)
            Else
                parentHousehold = New TreeNode(FoodPrescriptionExist, 0, 0)

                'Add the local household
                tvFoodPrescription.Nodes.Add(parentHousehold)

                For Each householdparticipant In HouseholdMembers
                    participant = Wic.ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(householdparticipant.StateWicId)
                    'Add the participant
                    If Not participant Is Nothing Then
                        If participant.FoodPrescriptions.Count > 0 Then
                            participantTreeNode = New TreeNode(householdparticipant.GetFullName, 0, 0)
                            parentHousehold.Nodes.Add(participantTreeNode)
                            'Sort the Food Prescriptions list in descending order by Food Prescription Date
                            participant.FoodPrescriptions.Sort("PrescriptionDate", SortDirection.Descending)
                            For Each foodPrescriptionTemp In participant.FoodPrescriptions
                                'Add Food Prescriptions to the particpant node
                                foodPrescriptionTreeNode = New TreeNode(foodPrescriptionTemp.PrescriptionDate.ToStringCVS, 1, 1)
                                foodPrescriptionTreeNode.Tag = foodPrescriptionTemp
                                participantTreeNode.Nodes.Add(foodPrescriptionTreeNode)
                                participantTreeNode.Collapse()

                                'Add food item type under the Food Prescription
                                For Each foodPrescriptionItemTemp In foodPrescriptionTemp.FoodPrescriptionItems
                                    categoryTreeNode = New TreeNode(foodPrescriptionItemTemp.GetDescription(mFoodInfo), 0, 0)
                                    categoryTreeNode.Tag = foodPrescriptionTemp
                                    foodPrescriptionTreeNode.Nodes.Add(categoryTreeNode)

                                    ' A special-date node is added only when both the start and
                                    ' end dates are set.
                                    If (foodPrescriptionItemTemp.SpecialRxStartDate <> Date.MinValue AndAlso foodPrescriptionItemTemp.SpecialRxEndDate <> Date.MinValue) Then
                                        specialDateTreeNode = New TreeNode(foodPrescriptionItemTemp.SpecialDateFormat, 0, 0)
                                        specialDateTreeNode.Tag = foodPrescriptionTemp
                                        categoryTreeNode.Nodes.Add(specialDateTreeNode)
                                    End If
                                    foodPrescriptionTreeNode.Expand()
                                Next

                            Next
                            ' Opens the participant and its newest prescription, leaving older
                            ' prescriptions as built.
                            participantTreeNode.Expand()
                            participantTreeNode.Nodes(0).Expand()
                        End If
                    End If
                Next
                tvFoodPrescription.Nodes(0).Expand()
            End If
        Catch ex As Exception
            ' Rethrown so the calling handler reports the error.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Returns True as soon as one member has a prescription; an empty list gives False.
    ''' </summary>
    Private Function CheckIfFoodPrescriptionsExist(ByVal householdMembers As MemberIssuanceList) As Boolean
        Dim member As MemberIssuance
        For Each member In householdMembers
            If member.FoodPrescriptions.Count > 0 Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Builds a new list with a copy of each member that has checked sets, its BenefitsIssuanceSet
    ''' replaced by only those sets. Participant nodes are matched by StateWicId and set nodes by
    ''' PrintedFDTU together with LDTU. The sets added are the objects found on the member in
    ''' mMemberIssuanceList, and each item with a direct-ship node gets DirectShip set from that
    ''' node's check state.
    ''' </summary>
    Private Function GetSelectedMemberIssuances() As MemberIssuanceList
        Dim selectedMemberIssuance As MemberIssuanceList
        Dim selectedTreeNode As UltraTreeNode
        Dim treeNodeTMP As UltraTreeNode
        Try
            selectedMemberIssuance = New MemberIssuanceList()

            For Each memberIssuance As MemberIssuance In mMemberIssuanceList
                Dim selectedMemberIssuanceItem As MemberIssuance = CType(memberIssuance.Copy(), MemberIssuance)
                selectedTreeNode = Nothing
                For Each treeNodeTMP In tvChecks.Nodes
                    ' Top-level nodes are tagged with the member's StateWicId, and that tag is the
                    ' link back to the list.
                    If treeNodeTMP.Tag = memberIssuance.StateWicId Then
                        selectedTreeNode = treeNodeTMP
                        Exit For
                    End If
                Next

                If Not selectedTreeNode Is Nothing Then
                    Dim selectedBenefitsIssuanceSet As BenefitsIssuanceSet = New BenefitsIssuanceSet()

                    For Each treeNodeL1 As UltraTreeNode In selectedTreeNode.Nodes
                        If treeNodeL1.CheckedState = CheckState.Checked Then
                            For Each benefitsIssuance As BenefitsIssuance In memberIssuance.BenefitsIssuanceSet
                                ' A set is matched only when both PrintedFDTU and LDTU agree with
                                ' the node's set.
                                If benefitsIssuance.PrintedFDTU = CType(treeNodeL1.Tag, BenefitsIssuance).PrintedFDTU AndAlso _
                                   benefitsIssuance.LDTU = CType(treeNodeL1.Tag, BenefitsIssuance).LDTU Then
                                    selectedBenefitsIssuanceSet.Add(benefitsIssuance)
                                    For Each treeNodeL2 As UltraTreeNode In treeNodeL1.Nodes
                                        For Each benefitsIssuanceItem As BenefitsIssuanceItem In benefitsIssuance.BenefitsIssuanceItems
                                            ' Items are matched to their direct-ship node by
                                            ' FooditemID; items without such a node keep their
                                            ' current DirectShip value.
                                            If benefitsIssuanceItem.FooditemID = CType(treeNodeL2.Tag, BenefitsIssuanceItem).FooditemID Then
                                                If treeNodeL2.CheckedState = CheckState.Checked Then
                                                    benefitsIssuanceItem.DirectShip = True
                                                Else
                                                    benefitsIssuanceItem.DirectShip = False
                                                End If

                                                Exit For
                                            End If
                                        Next
                                    Next
                                    Exit For
                                End If
                            Next
                        End If
                    Next

                    ' Members with no checked set are left out, so an unchecked tree yields an
                    ' empty list.
                    If selectedBenefitsIssuanceSet.Count > 0 Then
                        selectedMemberIssuanceItem.BenefitsIssuanceSet = selectedBenefitsIssuanceSet
                        selectedMemberIssuance.Add(selectedMemberIssuanceItem)
                    End If

                End If
            Next

            Return selectedMemberIssuance
        Catch ex As Exception
            Throw
        End Try
    End Function

#Region " Check for food items with prorated quantity equal to zero"
    ''' <summary>
    ''' Screens each member's benefit sets before they are shown. Sets with a package size other
    ''' than "0" are prorated and checked for inactive items; every item is then checked for a zero
    ''' quantity. A proration failure, an inactive item or a zero quantity clears all of the
    ''' member's sets and leaves an error text, the last failing check writing it. Items dropped by
    ''' proration are only reported, all members in one message, and a set whose every item was
    ''' dropped is removed while the member keeps its other sets.
    ''' </summary>
    Private Sub CheckForProratedItems()
        Dim idx As Integer
        If mMemberIssuanceList.Count > 0 Then
            Dim xsb As New System.Text.StringBuilder
            Dim totalCountOfProratedItems As Integer = 0
            ' Members are visited from the last index to the first, so the combined message lists
            ' them in that order.
            For idx = mMemberIssuanceList.Count - 1 To 0 Step -1
                Dim hasError As Boolean = False
                Dim warnigTextBenefits As New System.Text.StringBuilder
                Dim inactiveError As New System.Text.StringBuilder
                Dim sbItemList As New System.Text.StringBuilder
                Dim dictFooditems As New Dictionary(Of Integer, String)
                Dim strError As System.Text.StringBuilder = New System.Text.StringBuilder()
                Dim itemType As Integer = 0
                Dim innerStringBuilder As System.Text.StringBuilder
                Dim innerLoopProratedCount As Integer
                Dim totalProratedItems As Integer = 0
                Dim hasalternatezeroqty As Boolean = False


                ' Loop thru each benefit set and check for prorated quantity
                Dim member As MemberIssuance = mMemberIssuanceList.Item(idx)
                For Each benefitsSet As BenefitsIssuance In member.BenefitsIssuanceSet
                    innerStringBuilder = New System.Text.StringBuilder()
                    innerLoopProratedCount = 0

                    ' Loop thru each food item within the benefit set and check for prorated quantity
                    For Each bi As BenefitsIssuanceItem In benefitsSet.BenefitsIssuanceItems

                        Dim foodItem As FoodItem = mFoodInfo.GetFoodItem(bi.FooditemID)
                        itemType = 0

                        ' Full-size sets skip proration and the inactive-item check but still go
                        ' through the zero-quantity check below.
                        If benefitsSet.PackageSize <> "0" Then
                            If bi.CanProrate Then
                                itemType = mCheckProcess.ProrateFoodItem(bi, benefitsSet.PackageSize)
                                ' A zero quantity with type 2 from ProrateFoodItem is a proration
                                ' drop and only reported; a zero quantity with any other type
                                ' cannot be prorated and fails the member.
                                If bi.ItemQuantity = 0 And Not itemType = 2 Then
                                    member.DisplayAsError = True
                                    member.ErrorText = "The system cannot prorate the quantity " + bi.PrescribedQuantity.ToString + " for the """ + foodItem.Description + """ in the participant's food prescription." + vbCrLf + "Please update the quantity of the food item before issuing benefits for the participant."
                                    hasError = True
                                    ' Leaves only this set's item loop; the member's remaining
                                    ' sets are still screened, but all of them will be cleared.
                                    Exit For
                                End If

                            End If

                            Dim itemPurchaseSizes As ItemPurchaseSizes = mCheckProcess.GetItemPurchaseSizes(bi.FooditemID)
                            '*** Temporary Fix (Ticket# 877) ***
                            Dim tempFooditemID As String = mCheckProcess.CheckForInActiveFoodItemsAcrossPurchaseSizes(itemPurchaseSizes, member)
                            ' A non-blank id marks an inactive item; RemoveDuplicateEntries is the
                            ' only call that fills inactiveError.
                            If Not tempFooditemID.Trim() = "" Then
                                mCheckProcess.RemoveDuplicateEntries(tempFooditemID, inactiveError)
                                hasError = True
                            End If
                        End If

                        ' dictFooditems lists each zero-quantity item once per member even when
                        ' several sets contain it; the type-2 branch does not use it, so a dropped
                        ' item is listed once per set.
                        If bi.ItemQuantity = 0 And Not itemType = 2 And Not dictFooditems.ContainsKey(foodItem.FoodItemId) Then
                            warnigTextBenefits.Append(vbCrLf + foodItem.Description + " - (" + foodItem.FoodItemId.ToString() + ")")
                            dictFooditems.Add(foodItem.FoodItemId, foodItem.Description)
                        ElseIf bi.ItemQuantity = 0 And itemType = 2 And Not dictFooditems.ContainsKey(foodItem.FoodItemId) Then
                            innerStringBuilder.Append(vbCrLf + foodItem.Description + " - (" + foodItem.FoodItemId.ToString() + ")")
                            innerLoopProratedCount = innerLoopProratedCount + 1
                        End If
                    Next

                    ' row is not updated after this section till the end
                    If innerLoopProratedCount = benefitsSet.BenefitsIssuanceItems.Count And Not hasError Then
                        member.DisplayAsError = True
                        member.ErrorText = "The calculated proration on all the food items on the benefit for " + benefitsSet.FDTU.ToString("MM/dd/yyyy") + "-" + benefitsSet.LDTU.ToString("MM/dd/yyyy") + " are below the Minimum Proration Quantity " + vbCrLf + "and the quantity to distribute has been set to zero based on the Proration Rule."
                        benefitsSet.ToDelete = True
                        hasalternatezeroqty = True

                    ElseIf innerLoopProratedCount > 0 Then
                        strError.Append(innerStringBuilder.ToString())
                        totalProratedItems += innerLoopProratedCount
                    End If
                Next


                ' Have to remove the benefit sets with zero quantity or else the benefits sets gets added to the issuance list
                If hasalternatezeroqty Then
                    ' Removal runs backwards so RemoveAt does not shift sets that are not yet
                    ' checked.
                    For k As Integer = member.BenefitsIssuanceSet.Count - 1 To 0 Step -1
                        'check for deleted
                        If member.BenefitsIssuanceSet.Item(k).ToDelete Then
                            member.BenefitsIssuanceSet.RemoveAt(k)
                        End If
                    Next
                End If

                If warnigTextBenefits.Length <> 0 Then
                    member.DisplayAsError = True
                    member.ErrorText = "The calculated benefit quantity of the food distribution item(s) listed below is zero." + warnigTextBenefits.ToString()
                    hasError = True
                End If

                If inactiveError.Length > 0 Then
                    member.DisplayAsError = True
                    member.ErrorText = "Food Prescription contains the following inactive Food Distribution Item(s):" + vbCrLf + inactiveError.ToString()
                    hasError = True
                End If

                ' A member with any error keeps no sets, so DisplayBenefits shows only its red
                ' error text and nothing of it can be checked.
                If hasError Then
                    mMemberIssuanceList.Item(idx).BenefitsIssuanceSet.Clear()
                Else
                    If totalProratedItems > 0 Then
                        xsb.Append(vbCrLf + vbCrLf + mMemberIssuanceList(idx).ParticipantDisplay)
                        xsb.Append(strError.ToString)
                        totalCountOfProratedItems += totalProratedItems
                    End If
                End If
            Next

            If totalCountOfProratedItems > 0 Then
                Dim msgShortHand As String = "Food items listed below will not appear on the prorated benefit set. Their calculated proration is below the Minimum Proration Quantity and the quantity to distribute has been set to zero based on the Proration Rule."
                MessageBox.Show(msgShortHand + xsb.ToString(), FormTitle, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            End If
        Else
            ' Reached whenever the working list is empty at the time of the call, including during
            ' recalculation.
            MsgBox("Benefits will not be issued for the participants in this household" + vbCrLf + "REASON: No household members are currently eligible for benefits.", , FormTitle)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Loads the base food categories into mBaseFoodCategories, then builds the prescription tree
    ''' from mMemberIssuanceList.
    ''' </summary>
    Private Sub DisplayPrescriptions(ByVal HouseholdMembers As MemberIssuanceList)
        Dim localRefenceData As LocalReferenceData = New LocalReferenceData

        'Populate BaseFoodCategories collection.
        localRefenceData.GetData(LocalReferenceData.TableEnum.BaseFoodCategories, BaseFoodCategoryMapping.GetMappings, mBaseFoodCategories, Nothing, False)

        LoadTreeviewWithPartipantsPrescriptions(mMemberIssuanceList)
    End Sub


    ''' <summary>
    ''' Rebinds the member grid. Members are sorted by first name in place, so the caller's list
    ''' changes order too. Frequency and WIC status codes get descriptions, and a date column loses
    ''' its MM/dd/yyyy format when any member lacks that date.
    ''' </summary>
    Private Sub DisplayHousehold(ByVal householdMembers As MemberIssuanceList)
        Dim member As MemberIssuance

        Me.dgHouseholdMemberInfo.DataSource = Nothing
        Me.dgHouseholdMemberInfo.Refresh()

        ' Adds the table style whose column order the index-based format changes below depend on.
        SetTableStyles()
        Dim frequencies As FoodInstrumentSets = New FoodInstrumentSets

        householdMembers.Sort("FirstName", SortDirection.Ascending)
        For Each member In householdMembers
            If member.IssuanceFrequency <> String.Empty Then
                member.IssuanceFrequencyDescription = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.FoodInstrumentFrequency, member.IssuanceFrequency, False)
            End If
            If member.WicStatusCode <> String.Empty Then
                member.WicStatusDescription = GetWicStatusDescription(member.WicStatusCode)
            End If
            ' A DateTime compared with Nothing is compared with MinValue; the format applies to
            ' the whole column, so one member without the date changes the column for every row.
            If member.LastSetIssuedDate = Nothing Then
                CType(Me.dgHouseholdMemberInfo.TableStyles.Item(0).GridColumnStyles.Item(2), Common.DataGridTextColumn).Format = ""
            End If

            If member.LastcheckFDTU = Nothing Then
                CType(Me.dgHouseholdMemberInfo.TableStyles.Item(0).GridColumnStyles.Item(3), Common.DataGridTextColumn).Format = ""
            End If

            If member.LastcheckLDTU = Nothing Then
                CType(Me.dgHouseholdMemberInfo.TableStyles.Item(0).GridColumnStyles.Item(4), Common.DataGridTextColumn).Format = ""
            End If

            If member.CertStartDate = Nothing Then
                CType(Me.dgHouseholdMemberInfo.TableStyles.Item(0).GridColumnStyles.Item(5), Common.DataGridTextColumn).Format = ""
            End If

            If member.CertificationDueDate = Nothing Then
                CType(Me.dgHouseholdMemberInfo.TableStyles.Item(0).GridColumnStyles.Item(6), Common.DataGridTextColumn).Format = ""
            End If

            If member.CategoricalineligibilityDate = Nothing Then
                CType(Me.dgHouseholdMemberInfo.TableStyles.Item(0).GridColumnStyles.Item(7), Common.DataGridTextColumn).Format = ""
            End If

        Next


        ' Bound only after the formats are set; the style's MappingName matches the bound list's
        ' type name, which is how the DataGrid picks the style for a list.
        Me.dgHouseholdMemberInfo.DataSource = householdMembers
        Me.dgHouseholdMemberInfo.Refresh()

    End Sub

    ''' <summary>
    ''' Rebuilds the checks tree from mMemberIssuanceList. Participant nodes carry the StateWicId
    ''' and a checkbox, or red text without a checkbox when the member has an error and no sets; set
    ''' nodes carry their BenefitsIssuance and direct-ship nodes their item, both with checkboxes;
    ''' an error node tagged "Error" comes last. Direct-ship items already issued are removed from
    ''' their sets, and mBenefitCount is recounted.
    ''' </summary>
    Private Sub DisplayBenefits()
        Dim benefitsSet As BenefitsIssuance

        Dim imgListTreeView As New ImageList
        Dim participant As MemberIssuance
        Dim loop_index As Integer
        Dim state_icon As Drawing.Icon
        Dim rsManager As New ResourceManager
        Dim mcolor As Drawing.Color = Color.DarkRed

        'The following code is required to avoid unexpected behaviour causing an extra item to be 
        ' selected when clicking at a node in the check tree 
        tvChecks.Override.SelectionType = SelectType.None
        tvChecks.Nodes.Clear()
        tvChecks.Override.SelectionType = SelectType.Single

        imgListTreeView.Images.Add(mResourceManager.GetIcon(4006))
        imgListTreeView.Images.Add(mResourceManager.GetIcon(4058))
        imgListTreeView.Images.Add(mResourceManager.GetIcon(4067))
        ' The fourth image, used by direct-ship nodes, is sized to 16 by 16.
        state_icon = New Drawing.Icon(mResourceManager.GetIcon(4195), 16, 16)
        imgListTreeView.Images.Add(state_icon)
        tvChecks.ImageList = imgListTreeView

        tvChecks.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        mBenefitCount = 0

        If mMemberIssuanceList.Count > 0 Then
            ' Controls are enabled first and turned off again at the end when there turns out to
            ' be nothing to issue.
            EnableControls(True, True)
            tvChecks.HideSelection = False

            ' Sorted by first name for display; each member then gets its position as SortOrder
            ' and the list is resorted by it below, so list order equals node order for index
            ' lookups.
            mMemberIssuanceList.Sort("FirstName", SortDirection.Ascending)
            loop_index = 0
            For Each participant In mMemberIssuanceList
                Dim participantnode As New UltraTreeNode
                participantnode.Text = participant.FirstName + "-" + participant.MIddleInitial + " " + participant.LastName
                ' A member with an error that still has sets keeps its checkbox, and its error
                ' text appears after the sets.
                If participant.DisplayAsError And participant.BenefitsIssuanceSet.Count = 0 Then

                    participantnode.Override.NodeAppearance.ForeColor = mcolor

                Else
                    participantnode.LeftImages.Add(1)
                    participantnode.Override.NodeStyle = NodeStyle.CheckBox
                End If
                participantnode.Tag = participant.StateWicId
                tvChecks.Nodes.Insert(loop_index, participantnode)
                loop_index = loop_index + 1
                participant.SortOrder = loop_index
                If participant.BenefitsIssuanceSet.Count > 0 Then
                    ' Sets are sorted by LDTU in place, so node indexes match set indexes and the
                    ' earlier and later sibling cascades follow the dates.
                    participant.BenefitsIssuanceSet.Sort("LDTU", SortDirection.Ascending)
                    Dim setcount As Integer = 0
                    Dim issuancenode As UltraTreeNode
                    For Each benefitsSet In participant.BenefitsIssuanceSet
                        issuancenode = New UltraTreeNode
                        Dim bType As String = ""
                        Select Case benefitsSet.PackageSize
                            Case "0"
                                bType = "Full"
                            Case "2"
                                bType = "Half"
                            Case "3"
                                bType = "Quarter"
                            Case "1"
                                bType = "Three Fourth"
                        End Select
                        issuancenode.Tag = benefitsSet
                        If DateDiff(DateInterval.Day, benefitsSet.PrintedFDTU, benefitsSet.FDTU) <> 0 Then
                            issuancenode.Text = "<" + benefitsSet.PrintedFDTU.ToString("MM/dd/yyyy") + ">" + benefitsSet.FDTU.ToString("MM/dd/yyyy") + "-" + benefitsSet.LDTU.ToString("MM/dd/yyyy") + " " + bType
                            issuancenode.Override.NodeAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                        Else
                            issuancenode.Text = benefitsSet.FDTU.ToString("MM/dd/yyyy") + "-" + benefitsSet.LDTU.ToString("MM/dd/yyyy") + " " + bType
                        End If
                        ' Only the first set shown during the form's life sets this.
                        If mfirstPrintedFDTU = Nothing Then
                            mfirstPrintedFDTU = benefitsSet.PrintedFDTU
                        End If
                        ' When no cutoff is chosen yet, the first set's LDTU becomes the current
                        ' one, and later rebuilds keep it.
                        If mCurrentLDTU = Nothing Then
                            mCurrentLDTU = benefitsSet.LDTU
                        End If
                        issuancenode.Override.NodeAppearance.FontData.SizeInPoints = 9
                        issuancenode.LeftImages.Add(2)
                        issuancenode.Override.NodeStyle = NodeStyle.CheckBox
                        participantnode.Nodes.Add(issuancenode)

                        'Iterate thru each benefit item
                        Dim delflag As Boolean = False
                        For Each item As BenefitsIssuanceItem In benefitsSet.BenefitsIssuanceItems
                            Dim fdis As FooddistributionItems
                            Dim directship As Boolean = False

                            ' A direct-ship node is added only when the food item maps to exactly
                            ' one distribution item and that item allows direct shipment.
                            fdis = Wic.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodDistributionItemsForFoodItem(CType(item.FooditemID, String), False)

                            If fdis.Count = 1 Then

                                If fdis.Item(0).AllowDirectShip Then
                                    ' Items already issued for this printed FDTU are only marked
                                    ' during the loop, because removing them inside the For Each
                                    ' would break the enumeration.
                                    If ItemAlreadyIssued(item.FooditemID, benefitsSet.PrintedFDTU, participant.StateWicId, benefitsSet.FDTU) Then
                                        item.ToDelete = True
                                        delflag = True
                                    Else
                                        directship = True

                                        Dim directShipNode As New UltraTreeNode
                                        directShipNode.Tag = item
                                        directShipNode.Text = "Direct Ship - " + fdis.Item(0).Description
                                        directShipNode.LeftImages.Add(3)
                                        directShipNode.Override.NodeStyle = NodeStyle.CheckBox
                                        issuancenode.Nodes.Add(directShipNode)
                                    End If
                                End If
                            End If
                        Next
                        If delflag Then
                            ' Removal runs backwards so index shifts do not skip marked items.
                            For q As Integer = benefitsSet.BenefitsIssuanceItems.Count - 1 To 0 Step -1
                                'check for deleted
                                If benefitsSet.BenefitsIssuanceItems.Item(q).ToDelete Then
                                    benefitsSet.BenefitsIssuanceItems.RemoveAt(q)
                                End If
                            Next
                        End If

                    Next
                End If

                ' The error node is added after the sets so the sets keep indexes 0 to n-1.
                If participant.ErrorText <> "" Then
                    Dim anode As UltraTreeNode = New UltraTreeNode
                    anode.Text = participant.ErrorText

                    anode.Override.NodeAppearance.ForeColor = mcolor
                    anode.Tag = "Error"
                    participantnode.Nodes.Add(anode)
                End If

                ' Counted after the already-issued items are removed; items do not affect the set
                ' count.
                mBenefitCount = mBenefitCount + participant.BenefitsIssuanceSet.Count
            Next
            mMemberIssuanceList.Sort("SortOrder", SortDirection.Ascending)
            tvChecks.ExpandAll()
        End If
        ' With no members, a placeholder node with no Tag and no checkbox replaces the tree and
        ' issuing is disabled. Members that have no sets only disable issuing, and the tree's
        ' enabled state is left as it is.
        If tvChecks.Nodes.Count = 0 Then
            EnableControls(False, True)

            Dim subnode As UltraTreeNode
            subnode = New UltraTreeNode
            subnode.Override.NodeStyle = NodeStyle.Standard
            subnode.Text = "No Benefits Available"

            tvChecks.Nodes.Add(subnode)
        Else
            If mBenefitCount = 0 Then
                EnableControls(False, False)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Returns True when a non-voided instrument in one of the member's sets with the same printed
    ''' FDTU, and a LastUseDate on or after FDTU, already contains the food item. With PFDTU 3/1 and
    ''' FDTU 3/15, a set ending 3/31 is searched and one ending 3/10 is not. Sets and instruments
    ''' are fetched one service call at a time, and the search stops at the first hit.
    ''' </summary>
    Public Function ItemAlreadyIssued(ByVal foodItemId As Integer, ByVal PFDTU As DateTime, ByVal stateWicID As String, ByVal FDTU As DateTime) As Boolean
        Dim alreadyIssued As Boolean = False
        Dim foodInstrumentSet As FoodInstrumentSet
        Dim foodInstrumentSets As FoodInstrumentSets
        Dim filters As Filters

        foodInstrumentSets = Wic.ServiceAgents.Instance.FoodInstrumentServiceAgent().GetFoodInstrumentSetsForMember(stateWicID)

        filters = New Filters
        filters.Add(New Filter("PrintedFDTU", OperatorType.Equal, PFDTU), ComparerType.[And])
        foodInstrumentSets = CType(foodInstrumentSets.Search(filters), FoodInstrumentSets)

        For Each foodInstrumentSet In foodInstrumentSets
            If foodInstrumentSet.LastUseDate >= FDTU Then
                Dim foodInstruments As WIC.FoodInstruments.FoodInstruments = Wic.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentsByFoodInstrumentSetID(foodInstrumentSet.FoodInstrumentSetID)
                Dim instrumentItem As FoodInstrumentItem
                For Each instrument As FoodInstrument In foodInstruments
                    ' Only instruments whose VoidedDate is still MinValue are searched.
                    If instrument.VoidedDate = Date.MinValue Then
                        Dim items As FoodInstrumentItems
                        items = Wic.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentItems(instrument.FoodinstrumentId)
                        For Each instrumentItem In items
                            If instrumentItem.FoodItemId = foodItemId Then
                                alreadyIssued = True
                                Exit For
                            End If
                        Next
                    End If
                    If alreadyIssued Then
                        Exit For
                    End If
                Next
            End If
            If alreadyIssued Then
                Exit For
            End If
        Next
        Return alreadyIssued
    End Function

    ''' <summary>
    ''' Checks every benefit set whose LDTU is on or before a common date and unchecks the rest. The
    ''' date is the earliest of each participant's latest set LDTU; with participant A ending 1/31
    ''' and 2/29 and B ending 1/31, it is 1/31, so A's second set is left unchecked. Whenever the
    ''' tree has nodes the passed date is replaced by this value, and lookDays (50) is used as a
    ''' number of years for the starting bounds.
    ''' </summary>
    Private Sub SyncCheckTreeNodesToDate(ByVal syncToDate As DateTime)
        Dim oneParent As UltraTreeNode
        Dim oneChild As UltraTreeNode
        Dim maxLDTU As DateTime
        Dim minLDTU As DateTime
        Dim lookDays As Integer = 50

        maxLDTU = Now.AddYears(lookDays)
        minLDTU = Now.AddYears(-lookDays)

        Try
            If tvChecks.Nodes.Count > 0 Then
                For Each oneParent In tvChecks.Nodes
                    ' Participants whose first child is the error node have no sets and are left
                    ' out of the common date.
                    If oneParent.Nodes.Count > 0 AndAlso oneParent.Nodes(0).Tag.ToString <> "Error" Then
                        minLDTU = Now.AddYears(-lookDays)
                        For Each oneChild In oneParent.Nodes
                            ' Error nodes are skipped; direct-ship items sit one level deeper and
                            ' are not visited.
                            If oneChild.Tag.ToString <> "Error" Then
                                If CType(oneChild.Tag, BenefitsIssuance).LDTU > minLDTU Then
                                    minLDTU = CType(oneChild.Tag, BenefitsIssuance).LDTU
                                End If
                            End If
                        Next
                        If minLDTU < maxLDTU Then
                            maxLDTU = minLDTU
                        End If
                    End If
                Next
                syncToDate = maxLDTU
            End If
            If tvChecks.Nodes.Count > 0 Then
                For Each oneParent In tvChecks.Nodes
                    For Each oneChild In oneParent.Nodes
                        If oneChild.Tag.ToString <> "Error" Then
                            If CType(oneChild.Tag, BenefitsIssuance).LDTU <= syncToDate Then
                                ' Set around each change so tvChecks_AfterCheck does not start a
                                ' cascade.
                                mNodeCheckedByCode = True
                                oneChild.CheckedState = CheckState.Checked
                                mNodeCheckedByCode = False
                            Else
                                mNodeCheckedByCode = True
                                oneChild.CheckedState = CheckState.Unchecked
                                mNodeCheckedByCode = False
                            End If
                        End If
                    Next
                    If oneParent.Nodes.Count > 0 Then
                        ' Recomputes the participant's checkbox from its set nodes and climbs to
                        ' the top.
                        Me.UpdateParentNode(oneParent.Nodes(0))
                    End If
                Next
            End If

            ' Records the date that was actually applied.
            mLastCheckedNodeLDTU = syncToDate

        Catch ex As Exception
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Builds the grid's single read-only style. Columns 2 to 7 are the date columns whose format
    ''' DisplayHousehold blanks by index, so their order must stay in step with it.
    ''' </summary>
    Private Sub SetTableStyles()
        Try
            Dim projectsDGTableStyle As New DataGridTableStyle
            projectsDGTableStyle.RowHeadersVisible = True

            projectsDGTableStyle.MappingName = "MemberIssuanceList"
            projectsDGTableStyle.ReadOnly = True
            projectsDGTableStyle.RowHeadersVisible = False

            Common.GuiUtils.AddColumnToTableStyle(projectsDGTableStyle, "ParticipantName", "Household Participant", 120, "", HorizontalAlignment.Left, False)
            Common.GuiUtils.AddColumnToTableStyle(projectsDGTableStyle, "IssuanceFrequencyDescription", "Frequency", 65, "", HorizontalAlignment.Left, False)
            Common.GuiUtils.AddColumnToTableStyle(projectsDGTableStyle, "LastSetIssuedDate", "Last Set Issued", 85, "MM/dd/yyyy", HorizontalAlignment.Left, False)
            Common.GuiUtils.AddColumnToTableStyle(projectsDGTableStyle, "LastcheckFDTU", "Last Set PFDTU", 81, "MM/dd/yyyy", HorizontalAlignment.Left, False)
            Common.GuiUtils.AddColumnToTableStyle(projectsDGTableStyle, "LastcheckLDTU", "Last Set LDTU", 80, "MM/dd/yyyy", HorizontalAlignment.Left, False)
            Common.GuiUtils.AddColumnToTableStyle(projectsDGTableStyle, "CertStartDate", "Prior Certification", 95, "MM/dd/yyyy", HorizontalAlignment.Left, False)
            Common.GuiUtils.AddColumnToTableStyle(projectsDGTableStyle, "CertificationDueDate", "Certification Due", 90, "MM/dd/yyyy", HorizontalAlignment.Left, False)
            Common.GuiUtils.AddColumnToTableStyle(projectsDGTableStyle, "CategoricalineligibilityDate", "Categorical Ineligibility", 120, "MM/dd/yyyy", HorizontalAlignment.Left, False)
            Common.GuiUtils.AddColumnToTableStyle(projectsDGTableStyle, "WicStatusDescription", "WIC Category", 90, "", HorizontalAlignment.Left, False)
            Common.GuiUtils.AddColumnToTableStyle(projectsDGTableStyle, "TermReason", "Termination Reason", 150, "", HorizontalAlignment.Left, False)
            ' A null ineligibility date shows as empty text rather than the grid's default null
            ' text.
            projectsDGTableStyle.GridColumnStyles.Item("CategoricalineligibilityDate").NullText = ""


            projectsDGTableStyle.AllowSorting = True
            projectsDGTableStyle.ReadOnly = True
            Me.dgHouseholdMemberInfo.TableStyles.Add(projectsDGTableStyle)
            Me.dgHouseholdMemberInfo.AllowNavigation = False

        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Loads the WIC status reference list on every call, once per member, filters it by code and
    ''' returns the description of the first match.
    ''' </summary>
    Private Function GetWicStatusDescription(ByVal wicStatusCode As String) As String
        Dim wicstscd As WicStatus
        Dim wsfilters As New Filters
        Dim list As WicStatuses = New WicStatuses
        Dim lrd As LocalReferenceData = New LocalReferenceData
        lrd.GetData(LocalReferenceData.TableEnum.WicStatuses, WicStatusMapping.GetMappings, list, Nothing, False)
        wsfilters.Add(New Filter("WicStatusCode", OperatorType.Equal, wicStatusCode), ComparerType.[And])
        wicstscd = CType(list.Search(wsfilters), WicStatuses)(0)

        wsfilters = Nothing
        list = Nothing

        Return wicstscd.Description
    End Function


    ''' <summary>
    ''' Passes a check state down through every level below the node. Direct-ship item nodes only
    ''' ever receive an uncheck; other nodes change only if they are checkbox nodes. The flag is set
    ''' around each change so AfterCheck ignores it.
    ''' </summary>
    Private Sub CheckAllChildNodes(ByVal treeNode As UltraTreeNode, ByVal nodeChecked As CheckState)
        Dim oneNode As UltraTreeNode

        Try
            For Each oneNode In treeNode.Nodes
                If TypeOf oneNode.Tag Is BenefitsIssuanceItem Then
                    If nodeChecked = CheckState.Unchecked Then
                        mNodeCheckedByCode = True
                        oneNode.CheckedState = CheckState.Unchecked
                        mNodeCheckedByCode = False
                    End If
                Else
                    If oneNode.Override.NodeStyle = NodeStyle.CheckBox Then
                        mNodeCheckedByCode = True
                        oneNode.CheckedState = nodeChecked
                        mNodeCheckedByCode = False
                    End If
                End If
                If oneNode.Nodes.Count > 0 Then
                    CheckAllChildNodes(oneNode, nodeChecked)
                End If
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Walks back through consecutive earlier sibling sets and gives each the state, stopping at
    ''' the first sibling that is not a set. For an item node it starts again from its parent set,
    ''' so that set's earlier siblings change while the set itself is left to UpdateParentNode.
    ''' </summary>
    Private Sub CheckAllPrevNodes(ByVal treeNode As UltraTreeNode, ByVal nodeChecked As CheckState)
        Try

            If treeNode.GetSibling(NodePosition.Previous) IsNot Nothing AndAlso TypeOf treeNode.GetSibling(NodePosition.Previous).Tag Is BenefitsIssuance Then
                mNodeCheckedByCode = True
                treeNode.GetSibling(NodePosition.Previous).CheckedState = nodeChecked
                mNodeCheckedByCode = False
                CheckAllPrevNodes(treeNode.GetSibling(NodePosition.Previous), nodeChecked)
            End If
            If TypeOf treeNode.Tag Is BenefitsIssuanceItem Then
                CheckAllPrevNodes(treeNode.Parent, nodeChecked)
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Walks forward through all later siblings, setting every node that is not a direct-ship item
    ''' and cascading into the children of each one.
    ''' </summary>
    Private Sub CheckAllNextNodes(ByVal treeNode As UltraTreeNode, ByVal nodeChecked As CheckState)

        Try

            If Not treeNode.GetSibling(NodePosition.Next) Is Nothing Then
                If Not TypeOf treeNode.GetSibling(NodePosition.Next).Tag Is BenefitsIssuanceItem Then
                    mNodeCheckedByCode = True
                    treeNode.GetSibling(NodePosition.Next).CheckedState = nodeChecked
                    mNodeCheckedByCode = False
                End If
                If treeNode.GetSibling(NodePosition.Next).Nodes.Count > 0 Then
                    CheckAllChildNodes(treeNode.GetSibling(NodePosition.Next), nodeChecked)
                End If
                CheckAllNextNodes(treeNode.GetSibling(NodePosition.Next), nodeChecked)
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Brings the checkboxes above a node into line with their children, up to the root. A checkbox
    ''' parent is checked when any checkbox child is checked and unchecked otherwise; for an item
    ''' node the parent set can only become checked here, never unchecked. With sets January checked
    ''' and February unchecked the participant is checked, and unchecking January too unchecks it.
    ''' </summary>
    Private Sub UpdateParentNode(ByVal childTreeNode As UltraTreeNode)
        Dim flag As Boolean
        Dim nextNode As UltraTreeNode

        Try
            If Not childTreeNode.Parent Is Nothing Then
                flag = False
                For Each nextNode In childTreeNode.Parent.Nodes
                    If nextNode.Override.NodeStyle = NodeStyle.CheckBox Then
                        If nextNode.CheckedState = CheckState.Checked Then
                            flag = True
                            Exit For
                        End If
                    End If
                Next

                If TypeOf childTreeNode.Tag Is BenefitsIssuanceItem Then
                    If flag Then
                        mNodeCheckedByCode = True
                        childTreeNode.Parent.CheckedState = CheckState.Checked
                        mNodeCheckedByCode = False
                    End If
                Else
                    If childTreeNode.Parent.Override.NodeStyle = NodeStyle.CheckBox Then
                        If flag Then
                            mNodeCheckedByCode = True
                            childTreeNode.Parent.CheckedState = CheckState.Checked
                            mNodeCheckedByCode = False
                        Else
                            mNodeCheckedByCode = True
                            childTreeNode.Parent.CheckedState = CheckState.Unchecked
                            mNodeCheckedByCode = False
                        End If
                    End If
                End If

                UpdateParentNode(childTreeNode.Parent)
            End If
        Catch ex As Exception
            Throw
        End Try

    End Sub

    'Method launches when CycleAdjustDate or ToDate radio button is changed
    Private Sub RecalculateAndUpdateBenefits(ByVal targetDate As DateTime)
        ' Called from the To Date radio and the calendar; exceptions go back to those handlers,
        ' which report them.
        Me.Cursor = Cursors.WaitCursor
        Try

            'If the date has already been calculated in the past, there is no need to change the member-issuance list again
            'So instead of displaying the same information again, exit the subroutine
            If targetDate = mCurrentLDTU Then
                Exit Sub
            End If

            'Stores the "LDTU" or the maximum date a benefits can be issued to the household
            'The maximum date is selected by the user
            mCurrentLDTU = targetDate

            ' The chosen cutoff is passed to DetermineBenefits, whose result replaces the working
            ' list.
            If mMemberIssuanceList.Count > 0 Then
                mMemberIssuanceList = mCheckProcess.DetermineBenefits(mMemberIssuanceList, mCurrentLDTU, False, False)
            End If

            ' Same screen, rebuild and default-check sequence as Load, so the new sets are
            ' filtered before they are shown.
            CheckForProratedItems()

            Me.DisplayBenefits()
            SyncCheckTreeNodesToDate(mCheckProcess.SuggestedCutoffDate)

            ' Matches the max-issuances handler: while maximum benefits are shown the Issue button
            ' stays disabled.
            If mCheckProcess.ShowMaxBenefits Then
                SyncCheckTreeNodesToDate(DateTime.MinValue)
                btnIssueBenefits.Enabled = False
            Else
                btnIssueBenefits.Enabled = True
            End If
        Catch ex As Exception
            Throw
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
