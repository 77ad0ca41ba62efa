' Dialog for adding or editing one breastfeeding peer counselor referral for a participant: a
' referral date plus one or more reasons chosen from the cached dictionary's TopicDiscussed list.
' Before showing it, the caller sets Participant and PeerCounselorReferrals, and may set
' SelectedReferral, which switches the caption to edit and records the referral's original date.
' Load fills the reasons list and, when editing, preselects the stored reasons. OK builds a fresh
' referral from the controls and runs Verify, which throws a FormVerificationException carrying
' every broken rule; only if that passes does it save through the participant services agent,
' update certification history and reload the participant's referrals. Leaving the date control
' runs a reduced Verify that only checks that a date is present.
Imports DRALENIA.BPDS.Base.Enums
Imports DRALENIA.BPDS.DataAccess
Imports Infragistics.Win.UltraWinSchedule
Imports WIC.Common.Enums
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Common

Public Class frmPeerCounselorReferral
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Variables"

    Private mParticipant As WIC.Participant.Participant

    ''' <summary>
    ''' Nothing means a new referral is being added; Load, Verify and SelectReferredReasons all
    ''' branch on whether this is set.
    ''' </summary>
    Private mSelectedReferral As PeerCounselorReferral
    Private mPeerCounselorReferralReasons As New DictionaryListItems
    Private mPeerCounselorReferrals As New PeerCounselorReferrals
    ''' <summary>
    ''' Working referral built by SavePeerCounselorReferral from the controls; the full path of
    ''' Verify dereferences it, so Verify must only take that path after Save has assigned it.
    ''' </summary>
    Private mPeerCounselorReferral As PeerCounselorReferral
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mUtilities As WIC.Common.Utilities
    ''' <summary>
    ''' True only while the date control is validating; it makes Verify skip every check except the
    ''' empty-date check, so no referral object is needed at that point.
    ''' </summary>
    Private mUpdatingCalendarControl As Boolean
    Private mIsViewOnly As Boolean
    ''' <summary>
    ''' Verify runs its duplicate and ordering checks only in etAdd; nothing in this form sets the
    ''' mode from SelectedReferral, so the caller must set it.
    ''' </summary>
    Private mMode As ModeEnum = ModeEnum.etAdd
    ''' <summary>
    ''' Date the selected referral had before editing; Save writes it into the referral's original
    ''' keys. When no referral was selected it keeps the default Date value.
    ''' </summary>
    Private mOriginalDate As Date

    Private Const AddReferral As String = "Add Breastfeeding Peer Counselor Referral"
    Private Const EditReferral As String = "Edit Breastfeeding Peer Counselor Referral"
    ''' <summary>
    ''' Compared with Asc of the typed character in the KeyPress handler; character code 13 is the
    ''' carriage return that Enter produces.
    ''' </summary>
    Private Const EnterKey As String = "13"

    Public Enum ModeEnum
        etAdd
        etEdit
    End Enum

#End Region

#Region "Properties"

    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    Public Property SelectedReferral() As WIC.Participant.PeerCounselorReferral
        Get
            Return mSelectedReferral
        End Get

        Set(ByVal Value As WIC.Participant.PeerCounselorReferral)
            mSelectedReferral = Value

            If Not mSelectedReferral Is Nothing Then
                ' Captured at assignment so the date can still be found after the user changes the
                ' date control.
                mOriginalDate = mSelectedReferral.ReferralDate
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the same field as PeerCounselorReferrals, so setting either property
    ''' replaces the list that Load sorts.
    ''' </summary>
    Public Property PeerCounselorReferralReasons() As WIC.Participant.PeerCounselorReferrals
        Get
            Return mPeerCounselorReferrals
        End Get
        Set(ByVal Value As WIC.Participant.PeerCounselorReferrals)
            mPeerCounselorReferrals = Value
        End Set
    End Property
    Public Property PeerCounselorReferrals() As WIC.Participant.PeerCounselorReferrals
        Get
            Return mPeerCounselorReferrals
        End Get
        Set(ByVal Value As WIC.Participant.PeerCounselorReferrals)
            mPeerCounselorReferrals = Value
        End Set
    End Property

    Public Property IsViewOnly() As Boolean
        Get
            Return mIsViewOnly
        End Get
        Set(ByVal Value As Boolean)
            mIsViewOnly = Value
        End Set
    End Property

    Public ReadOnly Property ReferralReasons() As WIC.LocalCache.DictionaryListItems
        Get
            Return mPeerCounselorReferralReasons
        End Get
    End Property

    Public Property Mode() As frmPeerCounselorReferral.ModeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As frmPeerCounselorReferral.ModeEnum)
            mMode = Value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Copies the TopicDiscussed dictionary entries into a new collection, so a repeated load does
    ''' not add duplicates to the bound list.
    ''' </summary>
    Private Sub LoadReferralReasons()
        Try
            mPeerCounselorReferralReasons = New DictionaryListItems
            Dim items As New DictionaryListItems
            Dim peerCounselorRefReasons As DictionaryListItem

            items = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.TopicDiscussed, False, False)

            mPeerCounselorReferralReasons.Clear()
            For Each peerCounselorRefReasons In items
                mPeerCounselorReferralReasons.Add(peerCounselorRefReasons)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Binds the reasons list; ExternalID is the value that SelectReferredReasons matches against
    ''' and that Save stores on each referral item.
    ''' </summary>
    Private Sub FillReferralReasonsListBox()
        Try
            With Me.lstReferralReasons
                .DataSource = mPeerCounselorReferralReasons
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' Clears the selection that binding applies, so no reason starts selected; stored
                ' reasons are selected afterwards in edit mode.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Selects the selected referral's reasons by ExternalID, but only when the participant already
    ''' has at least one referral. The temporary reference is cleared afterwards so Verify's path is
    ''' not left pointing at the selected referral.
    ''' </summary>
    Private Sub SelectReasons()
        Dim reasonForReferral As PeerCounselorReferralItem
        Dim reasonsForReferral As PeerCounselorReferralItems
        Try
            If (Not Me.Participant.PeerCounselorReferrals Is Nothing) AndAlso Me.Participant.PeerCounselorReferrals.Count > 0 Then
                reasonsForReferral = New PeerCounselorReferralItems
                reasonForReferral = New PeerCounselorReferralItem
                mPeerCounselorReferral = New PeerCounselorReferral

                mPeerCounselorReferral = mSelectedReferral
                reasonsForReferral = mPeerCounselorReferral.PeerCounselorReferralItems

                For Each reasonForReferral In reasonsForReferral
                    Me.lstReferralReasons.SelectedValue = reasonForReferral.RefDictExternalID
                Next
                mPeerCounselorReferral = Nothing
            End If
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Gathers rule failures into mBrokenRules and signals them only by throwing
    ''' FormVerificationException from Finally; any unexpected exception is turned into one more
    ''' broken rule, so callers see one exception type.
    ''' </summary>
    Private Sub Verify()
        Dim resourceManager As WIC.Common.ResourceManager
        Try
            resourceManager = New WIC.Common.ResourceManager
            mBrokenRules.Clear()
            ClearHalo()
            ' During date validation only the else branch runs, which reports an empty date; the
            ' full checks run when Save calls this method.
            If Not mUpdatingCalendarControl Then
                mPeerCounselorReferral.Verify()
                If mPeerCounselorReferral.BrokenRules.Count > 0 Then
                    Dim brokenRule As New DRALENIA.BPDS.Rule
                    For Each brokenRule In mPeerCounselorReferral.BrokenRules
                        mBrokenRules.Add(brokenRule)
                    Next
                End If

                If mPeerCounselorReferral.PeerCounselorReferralItems.Count > 0 Then
                    For Each referral As PeerCounselorReferralItem In mPeerCounselorReferral.PeerCounselorReferralItems
                        If referral.BrokenRules.Count > 0 Then
                            Dim brokenRule As New DRALENIA.BPDS.Rule
                            For Each brokenRule In referral.BrokenRules
                                mBrokenRules.Add(brokenRule)
                            Next
                        End If
                    Next
                Else
                    ' At least one reason is required; the resource message's {Control Label}
                    ' placeholder is filled and the rule is tied to the list box's Tag.
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceManager.GetString(10041).Replace( _
                        "{Control Label}", "Reason for Referral"), "", Me.lstReferralReasons.Tag)
                End If

                'Verify uccReferralDate
                If Not uccReferralDate.Value Is DBNull.Value And Not Me.Participant.Member Is Nothing Then
                    ' Each lower bound is checked only when the date and the member or
                    ' certification it needs are present; several of these errors can be reported
                    ' together.
                    If CDate(uccReferralDate.Value) < Me.Participant.Member.DateOfBirth Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The date entered must be equal to or greater than the participant's date of birth.", "", "ReferralDate")
                    End If
                End If

                If Not uccReferralDate.Value Is DBNull.Value And Not Me.Participant.Member Is Nothing Then
                    If CDate(uccReferralDate.Value) < Me.Participant.Member.ApplicationDate Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The date entered must be equal to or greater than the participant's application date.", "", "ReferralDate")
                    End If
                End If

                If Not uccReferralDate.Value Is DBNull.Value And Not Me.Participant.Certification Is Nothing Then
                    If CDate(uccReferralDate.Value) < Me.Participant.Certification.StartDate Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The date entered must be equal to or greater than the participant's certification start date.", "", "ReferralDate")
                    End If
                End If

                If Not uccReferralDate.Value Is DBNull.Value And mSelectedReferral Is Nothing Then
                    Dim referrals As PeerCounselorReferrals
                    referrals = mParticipant.PeerCounselorReferrals
                End If

                ' Example: existing referrals on 03/01 and 05/01. Entering 04/15 passes 03/01,
                ' fails 04/15 <= 05/01 and names 05/01. Entering 05/01 passes 03/01 and then hits
                ' the same-date error. Only a date after every existing one passes.
                If Mode = ModeEnum.etAdd Then
                    If mSelectedReferral Is Nothing Then

                        Dim previousReferralDate, currentReferralDate As DateTime

                        For Each referral As PeerCounselorReferral In Me.Participant.PeerCounselorReferrals

                            If referral.ReferralDate = uccReferralDate.Value Then
                                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The participant already has a peer counselor referral contact on " & Format(uccReferralDate.Value, "MM/dd/yyyy") & ". Please edit the existing contact.", "", "ReferralDate")
                                Exit For
                            End If

                            previousReferralDate = referral.ReferralDate
                            'If the dates are both equal then we already know the date will be the same so skip comparison
                            If Not (previousReferralDate.Equals(currentReferralDate)) Then

                                ' currentReferralDate holds the previous loop's date, starting at
                                ' the default Date, so consecutive referrals with equal dates are
                                ' compared only once; the first failure ends the loop.
                                If CDate(uccReferralDate.Value) <= previousReferralDate Then
                                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The date must be greater than the participant’s previous peer counselor referral contact on " & Format(previousReferralDate, "MM/dd/yyyy") & ".", "", "ReferralDate")
                                    Exit For
                                End If
                            End If
                            currentReferralDate = previousReferralDate
                        Next
                    End If
                End If
            Else
                If uccReferralDate.Value Is DBNull.Value Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceManager.GetString(10032).Replace( _
                        "{Control Label}", " Referral Date"), "", "ReferralDate")
                End If
            End If
        Catch ex As Exception
            ' Converts the exception into a rule so Finally still throws FormVerificationException
            ' instead of the raw error.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

            resourceManager = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Always builds a new referral object rather than changing SelectedReferral, then verifies,
    ''' saves and refreshes. On success it sets DialogResult to OK; verification and business errors
    ''' propagate to btnOK_Click.
    ''' </summary>
    Private Sub SavePeerCounselorReferral()
        Dim authenticationManager As New WIC.Shared.Security.AuthenticationManager
        Dim reasonChoice As Object = Nothing
        Dim reasonForReferral As PeerCounselorReferralItem


        mPeerCounselorReferral = New PeerCounselorReferral
        Try

            If uccReferralDate.Value IsNot DBNull.Value Then
                ' Writing the original date first and copying keys before setting the entered date
                ' lets the saved record carry both the old key and the new date when an edit
                ' changes the date.
                mPeerCounselorReferral.ReferralDate = mOriginalDate
                mPeerCounselorReferral.ModifyUserId = WIC.Common.Utilities.GetModifyUserID
                modDBHelper.CopyCurrentKeysToOriginalKeys(mPeerCounselorReferral)
                mPeerCounselorReferral.ReferralDate = CDate(uccReferralDate.Value)
            End If

            ' One referral item is created per selected reason, stamped with the new referral date
            ' and, when present, the certification start date.
            For Each reasonChoice In Me.lstReferralReasons.SelectedItems
                reasonForReferral = New PeerCounselorReferralItem
                With reasonForReferral
                    .StateWicId = mParticipant.StateWicId
                    .ReferralDate = mPeerCounselorReferral.ReferralDate
                    .RefDictExternalID = (CType(reasonChoice, DictionaryListItem)).ExternalID
                    If mParticipant.Certification IsNot Nothing Then
                        .CertStartDate = mParticipant.Certification.StartDate
                    End If
                End With

                mPeerCounselorReferral.PeerCounselorReferralItems.Add(reasonForReferral)
            Next

            'peer counselor referral information
            mPeerCounselorReferral.StateWicId = mParticipant.StateWicId

            'Certification
            If Not Me.IsViewOnly Then
                ' The certification start date is stamped on the header only when the form is not
                ' view-only.
                If mParticipant.Certification IsNot Nothing Then
                    mPeerCounselorReferral.CertStartDate = mParticipant.Certification.StartDate
                End If
            End If
            ' Throws if any rule fails, so the service call below runs only for valid input.
            Verify()

            mPeerCounselorReferral = WIC.ServiceAgents.Instance.ParticipantServicesAgent.SavePeerCounselorReferral(mPeerCounselorReferral)
            Dim certHistoryManager As New CertHistoryManager
            ' Marks the peer counselor referral step of nutrition education as found in
            ' certification history, then reloads the participant's list so later adds compare
            ' against the saved data.
            certHistoryManager.UpdateCertHistory(Participant, CertStepType.NutritionEducation, WIC.Participant.CertificationStepTypeEnum.PeerCounselorReferralsFound, True)
            Participant.PeerCounselorReferrals = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetPeerCounselorReferrals(mParticipant.Member.StateWicID)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As SqlClient.SqlException
            ' Server error 50000 is reported as an ordering error, with the exception's message
            ' used as the previous contact's date text. A primary key violation uses resource
            ' 10637 with the date label. Both are tied to the date control's Tag; other SQL errors
            ' are rethrown.
            Select Case CType(ex.Number, SqlExceptionNumberEnum)
                Case SqlExceptionNumberEnum.CustomError50000
                    Dim message As String = "The date must be greater than the participant’s previous peer counselor referral contact on " & ex.Message & "."
                    RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, message, "", uccReferralDate.Tag)
                Case SqlExceptionNumberEnum.PrimaryKeyViolation
                    Dim message As String = WIC.Common.ResourceManager.GetString(10637, _
                                            New String() {Me.lblReferralDate.Text})
                    RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, message, _
                            "", uccReferralDate.Tag)
                Case Else
                    WIC.Common.Utilities.Rethrow(ex)
            End Select
        Finally
            reasonForReferral = Nothing
            reasonChoice = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Escape disposes the form and consumes the key; every other key gets default dialog handling.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim ret As Boolean
        If keyData = (System.Windows.Forms.Keys.Escape) Then
            Me.Dispose()
            Return True
        Else
            ret = MyBase.ProcessDialogKey(keyData)
            Return ret
        End If
    End Function

    Private Sub frmPeerCounselorReferral_Load(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles MyBase.Load
        Dim resourceManager As New WIC.Common.ResourceManager
        Dim filters As New Filters

        Me.Cursor = Cursors.WaitCursor

        Try
            LoadReferralReasons()
            FillReferralReasonsListBox()

            resourceManager = New WIC.Common.ResourceManager

            ' Sorts the caller-supplied referrals by date, oldest first.
            Me.mPeerCounselorReferrals.Sort("ReferralDate", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            Me.Icon = resourceManager.GetIcon(4020)
            If Not mSelectedReferral Is Nothing Then
                Me.Text = EditReferral
                ' Reasons are selected after FillReferralReasonsListBox so their values can be
                ' matched against the bound ExternalID.
                Me.uccReferralDate.Text = CStr(mSelectedReferral.ReferralDate)
                SelectReferredReasons()
            Else
                Me.Text = AddReferral
                Me.uccReferralDate.Text = CStr(Date.Today)
            End If

        Catch ex As Exception
            HandleException(ex, "Education Contact")
        Finally
            filters = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SelectReferredReasons()
        Dim reasonForReferral As PeerCounselorReferralItem
        Dim reasonsForReferral As PeerCounselorReferralItems
        Try
            If mSelectedReferral IsNot Nothing Then
                reasonsForReferral = New PeerCounselorReferralItems
                reasonForReferral = New PeerCounselorReferralItem

                reasonsForReferral = mSelectedReferral.PeerCounselorReferralItems

                For Each reasonForReferral In reasonsForReferral
                    Me.lstReferralReasons.SelectedValue = reasonForReferral.RefDictExternalID
                Next
            End If
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Drops the form's collections and rule list when it closes.
    ''' </summary>
    Private Sub frmPeerCounselorReferral_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mPeerCounselorReferralReasons = Nothing
        mPeerCounselorReferrals = Nothing
        mPeerCounselorReferral = Nothing
        mBrokenRules = Nothing
    End Sub

    Private Sub uccReferralDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccReferralDate.KeyDown
        ' With no date entered, Up and Down are swallowed so the date control does not act on an
        ' empty value.
        If uccReferralDate.Value Is DBNull.Value And (e.KeyData = System.Windows.Forms.Keys.Up Or e.KeyData = System.Windows.Forms.Keys.Down) Then
            e.Handled = True
        End If
    End Sub

    Private Sub uccReferralDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uccReferralDate.Validating
        Me.Cursor = Cursors.WaitCursor

        Try
            ' The flag limits Verify to the empty-date check. Because e.Cancel is never set, a
            ' failure is shown but focus may still leave the control; Finally always resets the
            ' flag.
            mUpdatingCalendarControl = True
            Verify()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mUpdatingCalendarControl = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmPeerCounselorReferral_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter anywhere that raises the form's KeyPress runs the same save path as the OK button.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            SavePeerCounselorReferral()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel disposes the form without saving and without setting a DialogResult.
        Me.Dispose()
    End Sub

#End Region

End Class
