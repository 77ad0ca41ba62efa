' Holds the infant-information dialog's public state and fills and enables its controls from that
' state. InitializeInterface reads Infant, Participant and the mode flags. A Nothing Infant means
' Add mode, which blanks every field and creates a new PostPartumInfant. Otherwise it runs in Edit
' mode, copies the infant's values into the controls and fetches the linked WIC member into
' mSelectedInfant. The steps run in a fixed order: breastfeeding enablement from the radio
' buttons, then data loading, then the state-office lock, the non-breastfeeding certification
' override, and finally SetEnabledFlags outside state-office mode.
Imports WIC.Common.Enums
Imports WIC.ServiceAgents
Imports DRALENIA.Bpds.DataAccess
Imports DRALENIA.Bpds.Windows.Forms
Imports WIC.Participant
Imports System.Text
Imports WIC.Windows.Common
Imports WIC.Windows.Common.TaskDialog
Imports WIC.Windows.Common.HaloSafe

Partial Public Class frmAddInfantInfo
    Inherits DRALENIA.Bpds.Windows.Forms.Form

#Region "Class-level Variable Declarations"

#End Region


#Region "Properties"

    ''' <summary>
    ''' Nothing selects Add mode in InitializeInterface, which then replaces it with a new
    ''' PostPartumInfant and sets mOperationType to "Add"; any other value selects Edit mode.
    ''' </summary>
    Public Property Infant() As PostPartumInfant
        Get
            Return mInfant
        End Get
        Set(ByVal value As PostPartumInfant)
            mInfant = value
        End Set
    End Property

    Public Property LinkedInfants() As PostPartumInfants
        Get
            Return mPostPartumInfants
        End Get
        Set(ByVal value As PostPartumInfants)
            mPostPartumInfants = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before InitializeInterface, which reads mParticipant.Certification in every mode
    ''' and, in Edit mode, its PostpartumInfantBfStopReasons, so a Nothing value throws there.
    ''' </summary>
    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal value As WIC.Participant.Participant)
            mParticipant = value
        End Set
    End Property

    Public Property SelectedInfantId() As Int32
        Get
            Return mSelectedInfantId
        End Get
        Set(ByVal value As Int32)
            mSelectedInfantId = value
        End Set
    End Property

    ''' <summary>
    ''' In this file it only decides, in Edit mode, whether the infant-status-at-birth combo is
    ''' editable.
    ''' </summary>
    Public Property IsViewOnly() As Boolean
        Get
            Return mIsViewOnly
        End Get
        Set(ByVal value As Boolean)
            mIsViewOnly = value
        End Set
    End Property

    ''' <summary>
    ''' When True, InitializeInterface disables the editing controls, retitles the form, hides OK,
    ''' relabels Cancel as Close and skips SetEnabledFlags.
    ''' </summary>
    Public Property IsStateOfficeViewOnlyMode() As Boolean
        Get
            Return mIsStateOfficeViewOnlyMode
        End Get
        Set(ByVal value As Boolean)
            mIsStateOfficeViewOnlyMode = value
        End Set
    End Property

    Public Property IsInCGSMode() As Boolean
        Get
            Return mIsInCGSMode
        End Get
        Set(ByVal value As Boolean)
            mIsInCGSMode = value
        End Set
    End Property

    Public Property ActualDeliveryDate() As Date
        Get
            Return mActualDeliveryDate
        End Get
        Set(ByVal value As Date)
            mActualDeliveryDate = value
        End Set
    End Property

#End Region


#Region "Initialize Interface Method"
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Initializes and populates the screen.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub InitializeInterface()
        ' Despite its name, it only builds the linked member's display name in Edit mode; the
        ' Finally block releases it.
        Dim BFReasonsStop As New System.Text.StringBuilder
        Try
            ' These controls are enabled unconditionally on each call; only the state-office block
            ' further down disables them again, so the measurement boxes are still enabled when
            ' Edit mode copies values into them.
            cboGender.Enabled = True
            umeBirthHeightIn.Enabled = True
            umeBirthHeight8ths.Enabled = True
            umeBirthWeightLbs.Enabled = True
            umeBirthWeightOzs.Enabled = True
            grpEverBreastFed.Enabled = True

            'Enable solid start date if User has opened the case for the participant.
            If Not Infant Is Nothing AndAlso Infant.StateWicId <> String.Empty Then
                uccDateSolidsIntroduced.Enabled = True
            Else
                'assign DbNull.value i.e. null value to it.
                uccDateSolidsIntroduced.Value = DBNull.Value
                uccDateSolidsIntroduced.Enabled = False
            End If
            'End UAT 885

            If radEverBreastFedYes.Enabled AndAlso radEverBreastFedYes.Checked = True Then
                chkBreastfeedingNow.Checked = False
                chkBreastfeedingNow.Enabled = True
                uccBreastfeedingVerifiedDate.Enabled = True
                uccBreastfeedingVerifiedDate.Value = DBNull.Value
                uccBreastfeedingBeganDate.Enabled = True
                uccBreastfeedingBeganDate.Value = DBNull.Value
                uccBreastfeedingEndDate.Enabled = True

                lstBreastfeedReasonStopped.Enabled = True
                lstBreastfeedReasonStopped.SelectedIndex = -1
                uccDateOfSupplementalFeeding.Enabled = True

                '7/21/2010: Breastfeed amount shoun't be a required field for 'Y'
                cboBreastfeedAmount.SelectedValue = -1
                cboBreastfeedAmount.Enabled = False
            ElseIf radEverBreastFedNo.Enabled AndAlso radEverBreastFedNo.Checked = True OrElse _
                radEverBreastFedUnknown.Enabled AndAlso radEverBreastFedUnknown.Checked = True Then
                chkBreastfeedingNow.Checked = False
                chkBreastfeedingNow.Enabled = False
                uccBreastfeedingVerifiedDate.Enabled = False
                uccBreastfeedingVerifiedDate.Value = DBNull.Value

                '11/10/2015: Breastfeed amount shoun't be required field for No
                cboBreastfeedAmount.SelectedValue = "4"
                cboBreastfeedAmount.Enabled = False

                uccBreastfeedingBeganDate.Enabled = False
                uccBreastfeedingBeganDate.Value = DBNull.Value
                uccBreastfeedingEndDate.Enabled = False
                uccBreastfeedingEndDate.Value = DBNull.Value

                lstBreastfeedReasonStopped.Enabled = False
                lstBreastfeedReasonStopped.SelectedIndex = -1
                uccDateOfSupplementalFeeding.Enabled = True
            End If

            ' Both branches above uncheck this box, so this block runs only when neither branch
            ' matched and the box was already checked. The Yes case opens the began date and the
            ' amount and closes the end date and stop reasons; any other case locks the amount at
            ' NotApplicable and clears the dates.
            If chkBreastfeedingNow.Checked Then
                If radEverBreastFedYes.Checked Then
                    uccBreastfeedingVerifiedDate.Value = DBNull.Value
                    uccBreastfeedingBeganDate.Enabled = True
                    ' The amount is cleared and enabled together, so the user has to pick a value
                    ' again.
                    cboBreastfeedAmount.SelectedValue = -1
                    cboBreastfeedAmount.Enabled = True
                    uccBreastfeedingEndDate.Enabled = False
                    uccBreastfeedingEndDate.Value = DBNull.Value
                    '------------------------------------------------------------
                    '8/29/2007 - UAT 503. Reason for lack of BF required.
                    '------------------------------------------------------------

                    lstBreastfeedReasonStopped.Enabled = False
                    lstBreastfeedReasonStopped.SelectedIndex = -1
                    uccDateOfSupplementalFeeding.Enabled = True
                Else 'Exclusively Breastfeeding, Exclusively Breastfeeding Except for Rare Feeds, Not Breastfeeding
                    uccBreastfeedingVerifiedDate.Value = DBNull.Value
                    lstBreastfeedReasonStopped.Enabled = True
                    cboBreastfeedAmount.Enabled = False
                    cboBreastfeedAmount.SelectedValue = NotApplicable
                    uccBreastfeedingBeganDate.Value = DBNull.Value
                    uccBreastfeedingEndDate.Value = DBNull.Value
                    uccDateOfSupplementalFeeding.Enabled = True

                End If
            End If

            ' This compares the displayed text, not the selected value. When the enabled amount
            ' reads ExclusivelyBreastfeeding, there is no supplemental feeding to date, so that
            ' field is cleared and locked; any other amount reopens it. A locked amount leaves the
            ' field as earlier steps set it.
            If cboBreastfeedAmount.Enabled = True Then
                If cboBreastfeedAmount.Text = ExclusivelyBreastfeeding Then
                    uccDateOfSupplementalFeeding.Value = DBNull.Value
                    '-------------------------------------------------------------
                    '8/29/2007 - UAT 503. Reason for lack of BF required.
                    '-------------------------------------------------------------
                    uccDateOfSupplementalFeeding.Enabled = False
                Else
                    uccDateOfSupplementalFeeding.Enabled = True
                End If
            End If

            ' Add mode: every field is reset so a reused form shows nothing from a previous
            ' infant.
            If (Infant Is Nothing) Then '"Add Mode"

                Me.Text = AddInfantInformation

                cboInfantStatusAtBirth.SelectedIndex = -1

                chkInfantOnWIC.Checked = False

                ' A new infant has no linked WIC member yet, so both the ID and name labels show
                ' NotApplicable.
                lblStateWICIDVal.Text = NotApplicable
                lblStateWICNMVal.Text = NotApplicable
                cboGender.SelectedIndex = -1

                umeBirthHeightIn.Text = String.Empty
                umeBirthHeight8ths.Text = String.Empty
                umeBirthWeightLbs.Text = String.Empty
                umeBirthWeightOzs.Text = String.Empty

                radEverBreastFedYes.Checked = False
                radEverBreastFedNo.Checked = False
                radEverBreastFedUnknown.Checked = False

                uccBreastfeedingVerifiedDate.Value = DBNull.Value
                uccBreastfeedingBeganDate.Value = DBNull.Value
                uccBreastfeedingEndDate.Value = DBNull.Value

                '-------------------------------------------------------------
                '8/29/2007 - UAT 503. Reason for lack of BF required.
                '-------------------------------------------------------------

                lstBreastfeedReasonStopped.SelectedIndex = -1
                uccDateOfSupplementalFeeding.Value = DBNull.Value
                cboBreastfeedAmount.SelectedIndex = -1
                cboBreastfeedAmount.SelectedIndex = -1
                ' From here on Infant is never Nothing, so callers reading the property after
                ' initialization get this fresh object rather than the Add-mode marker.
                Infant = New PostPartumInfant
                mOperationType = "Add"

            Else '"Edit Mode"

                Me.Text = EditInfantInformation
                mOperationType = "Edit"

                If Not IsViewOnly Then
                    cboInfantStatusAtBirth.Enabled = True
                Else
                    cboInfantStatusAtBirth.Enabled = False
                End If
                ' The combo selects the item whose value matches the stored visit code.
                cboInfantStatusAtBirth.SelectedValue = Infant.StatusPostPartumVisitCode

                ' A non-empty StateWicId marks the infant as a WIC member. The service agent
                ' fetches that member into mSelectedInfant.Member, which the name label below and
                ' the solids date at the end of Edit mode both read.
                If Infant.StateWicId <> String.Empty Then
                    chkInfantOnWIC.Checked = True
                    lblStateWICIDVal.Text = Infant.StateWicId

                    mSelectedInfant.Member = Instance.ParticipantServicesAgent.GetMember(Infant.StateWicId)
                Else
                    lblStateWICIDVal.Text = NotApplicable
                    chkInfantOnWIC.Checked = False
                End If

                ' Builds "First M. Last" from the fetched member. An empty middle initial yields
                ' "First Last", with no stray period or double space.
                If Infant.StateWicId <> String.Empty Then
                    With BFReasonsStop
                        .Append(mSelectedInfant.Member.FirstName)
                        .Append(" ")
                        .Append(IIf(mSelectedInfant.Member.MiddleInitial = String.Empty, "", mSelectedInfant.Member.MiddleInitial + ". "))
                        .Append(mSelectedInfant.Member.LastName)
                    End With
                    lblStateWICNMVal.Text = BFReasonsStop.ToString
                Else
                    lblStateWICNMVal.Text = NotApplicable
                End If

                If Infant.GenderCode <> String.Empty Then

                    cboGender.SelectedValue = Infant.GenderCode

                End If

                ' Each measurement is copied only if its box is enabled, and all four were enabled
                ' at the top of this method, so in this flow the values are always copied.
                If Infant.LengthInches.ToString <> String.Empty Then
                    If umeBirthHeightIn.Enabled = True Then
                        umeBirthHeightIn.Text = Infant.LengthInches.ToString
                    End If
                End If

                If Infant.LengthEighths.ToString <> String.Empty Then
                    If umeBirthHeight8ths.Enabled = True Then
                        umeBirthHeight8ths.Text = Infant.LengthEighths.ToString
                    End If
                End If

                ' Zero inches and zero eighths together mean no length was recorded, so both boxes
                ' are blanked. A length of 20 in 0/8 keeps its zero because only one part is zero.
                If umeBirthHeightIn.Text = "0" AndAlso umeBirthHeight8ths.Text = "0" Then
                    umeBirthHeightIn.Text = ""
                    umeBirthHeight8ths.Text = ""
                End If

                If Infant.WeightPounds.ToString <> String.Empty Then
                    If umeBirthWeightLbs.Enabled = True Then
                        umeBirthWeightLbs.Text = Infant.WeightPounds.ToString
                    End If
                End If

                If Infant.WeightOunces.ToString <> String.Empty Then
                    If umeBirthWeightOzs.Enabled = True Then
                        umeBirthWeightOzs.Text = Infant.WeightOunces.ToString
                    End If
                End If

                'DTS:03 - This check got orphaned here and was supposed to be where it currently is.
                'It just didn't make sense in Add mode so I have moved it here
                If umeBirthWeightLbs.Text = "0" AndAlso umeBirthWeightOzs.Text = "0" Then
                    ' Weight follows the same rule: 0 lb 0 oz shows as blank boxes, while 7 lb 0
                    ' oz is shown as entered.
                    umeBirthWeightLbs.Text = ""
                    umeBirthWeightOzs.Text = ""
                End If

                ' Only the codes Y, N and U check a radio button; any other value, including an
                ' empty one, leaves the three buttons as they were.
                Select Case Infant.HasEverBeenBreastfed

                    Case "Y"
                        radEverBreastFedYes.Checked = True

                    Case "N"
                        radEverBreastFedNo.Checked = True

                    Case "U"
                        radEverBreastFedUnknown.Checked = True

                End Select

                '11/16/2010 UAT 1340/163: Remember the original BF amount before current BF amount is modified. 
                mOriginalAmountBFCode = Infant.AmountBreastfeedingCode

                ' This box is checked after the enablement pass above, so loading it here does not
                ' re-run that logic; only later event handling or SetEnabledFlags can react to it.
                If Infant.IsCurrentlyBreastfed = True Then
                    chkBreastfeedingNow.Checked = True
                Else
                    chkBreastfeedingNow.Checked = False
                End If

                '---------------------------------------
                '8/2/2007 - HEAT 3624. Initialize dates.
                '12/18/2009 -- Adding change to UAT 823
                If IsDate(Infant.BreastfeedingVerifiedDate) Then _
                    uccBreastfeedingVerifiedDate.Value = Infant.BreastfeedingVerifiedDate

                '----------------------------------------

                '---------------------------------------
                '8/2/2007 - UAT 386. Display amount breastfeeding info. 
                If Infant.AmountBreastfeedingCode <> String.Empty Then
                    ' A stored amount code overrides whatever the first pass chose, such as code
                    ' "4" for No; an empty code leaves that earlier choice in place.
                    cboBreastfeedAmount.SelectedValue = Infant.AmountBreastfeedingCode

                End If

                '----------------------------------------

                If IsDate(Infant.BreastfeedingEndDate) Then _
                    uccBreastfeedingEndDate.Value = Infant.BreastfeedingEndDate
                ' UAT 416
                If IsDate(Infant.BreastfeedingBeganDate) Then _
                    uccBreastfeedingBeganDate.Value = Infant.BreastfeedingBeganDate

                ' This mirrors the stored foster-care flag directly onto the checkbox.
                If Infant.IsInfantInFosterCare = True Then
                    chkInfantInFosterCare.Checked = True
                Else
                    chkInfantInFosterCare.Checked = False
                End If

                ' The two filters, joined with And, pick this infant's stop reasons out of the
                ' participant's collection by post-partum ID and infant number.
                Dim lFilters As New Filters
                Dim lstopReasons As New PostpartumInfantBfStopReasons

                lFilters.Add(New Filter("PostPartumId", OperatorType.Equal, Infant.PostPartumId), ComparerType.[And])
                lFilters.Add(New Filter("InfantNumber", OperatorType.Equal, Infant.InfantNumber), ComparerType.[And])

                If mParticipant.PostpartumInfantBfStopReasons IsNot Nothing Then
                    ' The search result is cast back to the typed collection, and each matching
                    ' reason code is assigned to the list's SelectedValue in turn.
                    lstopReasons = CType(mParticipant.PostpartumInfantBfStopReasons.Search(lFilters), PostpartumInfantBfStopReasons)

                    For Each BBfreason As PostpartumInfantBfStopReason In lstopReasons
                        lstBreastfeedReasonStopped.SelectedValue = BBfreason.StoppedBreastfeedingReasonCode
                    Next
                End If

                lFilters = Nothing
                lstopReasons = Nothing

                If IsDate(Infant.SupplementalFeedBeganDate) Then _
                    uccDateOfSupplementalFeeding.Value = Infant.SupplementalFeedBeganDate
                ' The solids date is loaded only for a WIC-member infant whose fetched record
                ' carries Child data, and then only if the stored value parses as a date.
                If chkInfantOnWIC.Checked = True AndAlso mSelectedInfant.Child IsNot Nothing Then
                    '------------------------------------------------------------
                    '8/13/2007 - 3548. Populate solids introduced date if possible 
                    'when page is loading.
                    '------------------------------------------------------------
                    If IsDate(mSelectedInfant.Child.SolidsIntroducedDate) Then _
                        uccDateSolidsIntroduced.Value = mSelectedInfant.Child.SolidsIntroducedDate
                End If

            End If

            ' < DTS:04 >
            '--------------------------------
            '8/29/2007 - If user is coordinator only mode, disable all fields.
            '--------------------------------
            If mIsStateOfficeViewOnlyMode Then
                ' State-office view-only mode runs after loading, so the loaded values stay
                ' visible while every editing control is locked.
                radEverBreastFedYes.Enabled = False
                radEverBreastFedNo.Enabled = False
                radEverBreastFedUnknown.Enabled = False
                chkBreastfeedingNow.Enabled = False
                uccBreastfeedingBeganDate.Enabled = False
                uccBreastfeedingEndDate.Enabled = False
                uccBreastfeedingVerifiedDate.Enabled = False
                uccDateOfSupplementalFeeding.Enabled = False
                uccDateSolidsIntroduced.Enabled = False


                cboBreastfeedAmount.Enabled = False
                ' The reason list is left enabled but painted in system control and gray-text
                ' colours, so it looks read-only while its selections stay readable.
                lstBreastfeedReasonStopped.Enabled = True
                lstBreastfeedReasonStopped.BackColor = SystemColors.Control
                lstBreastfeedReasonStopped.ForeColor = SystemColors.GrayText

                ' The indices of the reasons selected during loading are recorded in
                ' mBFReasonsStopped; this file fills that list only in this mode.
                If lstBreastfeedReasonStopped.SelectedIndices.Count > 0 Then
                    For Each index As Integer In lstBreastfeedReasonStopped.SelectedIndices
                        mBFReasonsStopped.Add(index)
                    Next
                End If


                btnLinkedParticipant.Enabled = False
                cboGender.Enabled = False
                umeBirthHeightIn.Enabled = False
                umeBirthHeight8ths.Enabled = False
                umeBirthWeightLbs.Enabled = False
                umeBirthWeightOzs.Enabled = False

                cboInfantStatusAtBirth.Enabled = False
                chkInfantOnWIC.Enabled = False
                chkInfantInFosterCare.Enabled = False
                chkInfantOnWIC.Enabled = False

                ' This title replaces the Add or Edit title set earlier. Hiding OK leaves Close as
                ' the only way out of the dialog.
                Me.Text = "View Infant Information"
                btnOK.Visible = False
                btnCancel.Text = "Close"
            End If
            ' </DTS:04>

            '-------------------------------------
            '9/14/2007. Case Bug: 6459 Begin
            '-------------------------------------
            'We should not initialize if it a non breastfeeding participant. 
            If mParticipant.Certification IsNot Nothing AndAlso mParticipant.Certification.WicStatusCode = WicStatusCode.NonBreastFeeding Then
                ' This runs in every mode and after loading, so a non-breastfeeding certification
                ' always unchecks and locks breastfeeding now, overriding the stored
                ' IsCurrentlyBreastfed value.
                chkBreastfeedingNow.Enabled = False
                chkBreastfeedingNow.Checked = False
            End If
            '-------------------------------------
            '9/14/2007. Case Bug: 6459  End

            'Set Enabled Flags

            If Not mIsStateOfficeViewOnlyMode Then
                ' SetEnabledFlags is skipped in state-office mode, so the locks applied above
                ' remain the final enabled state.
                SetEnabledFlags()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            BFReasonsStop = Nothing
        End Try

    End Sub

#End Region


End Class
