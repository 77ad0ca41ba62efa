' Collects one new height and weight measurement for a participant, checks it, shows the age and
' BMI while the user types, and saves it through the participant service. On load, Initialize
' fills the lists and clears the fields, OnFormLoad sets the title, and
' SetEditableControlsStateByFormMode locks controls for the current mode. Leaving any measurement
' field recalculates the BMI, and the Validating event of the date control checks the date and
' shows the age. On OK, the code warns about low heights, then ValidateMeasurementDate and Verify
' fill one shared rules collection. The contact is saved only when that collection is empty. It
' then records cert history and may reassign risk factors.
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports WIC.Windows.FoodInstruments
Imports WIC.Utilities
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common.HelpIntegration
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Common.Enums
Imports WIC.Charting
Imports WIC.LocalCache
Imports WIC.Participant
Imports DRALENIA.BPDS.DataAccess

Public Class frmAddHeightWeight

#Region "Constants"
    ''' <summary>
    ''' Set as the window text by OnFormLoad.
    ''' </summary>
    Const FormTitle As String = "Add Height/Weight Measurement"
    ''' <summary>
    ''' Inclusive height limits in whole inches, checked by Verify against the WIC status: infant
    ''' 1–40, child 12–60, and pregnant, breastfeeding or non-breastfeeding 40–83. Other statuses
    ''' get no range check.
    ''' </summary>
    Const MinimumInchesForInfant As Integer = 1
    Const MaximumInchesForInfant As Integer = 40
    Const MinimumInchesForChild As Integer = 12
    Const MaximumInchesForChild As Integer = 60
    Const MinimumInchesForOthers As Integer = 40
    Const MaximumInchesForOthers As Integer = 83
    ''' <summary>
    ''' Inclusive weight limits in whole pounds, checked by Verify the same way: infant 0–40, child
    ''' 10–200, and the three adult statuses 50–499.
    ''' </summary>
    Const MinimumPoundsForInfant As Integer = 0
    Const MaximumPoundsForInfant As Integer = 40
    Const MinimumPoundsForChild As Integer = 10
    Const MaximumPoundsForChild As Integer = 200
    Const MinimumPoundsForOther As Integer = 50
    Const MaximumPoundsForOthers As Integer = 499
    ''' <summary>
    ''' Compared with the character code of a key press in uccMeasurementDate_KeyPress, where it is
    ''' converted with CDbl before the comparison.
    ''' </summary>
    Const EnterKey As String = "13"
    ''' <summary>
    ''' Verify rejects more than MaximumOuncesForInfants ounces, but only for infants.
    ''' </summary>
    Const MinimumOuncesForInfants As Integer = 1
    Const MaximumOuncesForInfants As Integer = 15
#End Region

#Region " Member Variables and Objects"
    Private mParticipant As WIC.Participant.Participant
    ''' <summary>
    ''' Filled by GetControlValues and then replaced by the object that SaveAnthropContact returns,
    ''' so after OK it holds the saved contact.
    ''' </summary>
    Protected mAnthropContact As AnthropContact
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Shared by ValidateMeasurementDate, which clears it first, and Verify, which only adds to it.
    ''' OnOkButtonClick throws if it holds any rule.
    ''' </summary>
    Protected mBrokenRules As New Rules
    Private mUtilities As WIC.Common.Utilities
    Private mIsViewOnly As Boolean
    ''' <summary>
    ''' Holds the first mode ever assigned through the FormMode property, so that turning IsViewOnly
    ''' off can go back to that mode.
    ''' </summary>
    Private mFormModeAtInit As Nullable(Of FormModeTypeEnum) = Nothing
    Private mFormMode As FormModeTypeEnum
    ''' <summary>
    ''' Turns a count of eighths into inches, e.g. 3 eighths × 0.125 = 0.375 inch.
    ''' </summary>
    Const MultFactorEighths As Decimal = 0.125 'Used in BMI calculations
    ''' <summary>
    ''' Turns ounces into pounds, e.g. 8 oz × 0.0625 = 0.5 lb.
    ''' </summary>
    Const MultFactorOunces As Decimal = 0.0625 'Used in BMI calculations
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

    Public Property IsViewOnly() As Boolean

        Get
            Return mIsViewOnly
        End Get
        Set(ByVal Value As Boolean)
            mIsViewOnly = Value
            ' View-only always forces ViewOnly mode. Clearing it restores the mode that was first
            ' set through FormMode, not the mode that was last set.
            If IsViewOnly Then
                mFormMode = FormModeTypeEnum.ViewOnly
            Else 'Changed because formmode was not getting set properly
                mFormMode = mFormModeAtInit
            End If
        End Set
    End Property

    Public ReadOnly Property EditingOnMeasurementDate() As Boolean
        Get
            Try
                ' True only when the chosen measurement date is today. Any failure in the
                ' comparison, such as an empty date value, yields False, which makes
                ' SetEditableControlsStateByFormMode lock the fields in Modify and ViewOnly modes.
                If uccMeasurementDate.Value = Today() Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try

        End Get

    End Property

    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
            ' Only the first assignment is remembered in mFormModeAtInit, so later changes through
            ' this property do not change what IsViewOnly restores.
            If mFormModeAtInit Is Nothing Then
                mFormModeAtInit = mFormMode
            End If
        End Set
    End Property
#End Region

#Region "Methods"

    Private Sub Initialize()

        ' Writes the field directly rather than the property, so mFormModeAtInit is left
        ' unchanged. OnFormLoad runs after this, so an override can still change the mode before
        ' controls are locked.
        mFormMode = FormModeTypeEnum.Add

        lblAgeValue.ForeColor = SystemColors.Highlight
        lblBodyMassIndexValue.ForeColor = SystemColors.Highlight

        ' Both combo boxes must be bound before a value is selected, which is why the measurement
        ' source default is set only after LoadMeasurementSource.
        LoadPossibleIncorrectMeasurementReason()

        LoadMeasurementSource()
        cboMeasurementSource.SelectedValue = "1"

        uccMeasurementDate.Value = Today()

        lblAgeValue.Text = String.Empty
        umeInches.Text = String.Empty
        nupEighths.Text = String.Empty
        umePounds.Text = String.Empty
        nupOunces.Text = String.Empty
        lblBodyMassIndexValue.Text = String.Empty
        cboPossibleMeasurementIncorrectReason.SelectedIndex = -1

        ' If any earlier contact was measured standing, standing is kept. Otherwise the default
        ' position depends on the WIC status.
        If HasMeasurementPositionStanding() Then
            radPositionStanding.Checked = True
        Else
            ' And binds tighter than Or here, so an infant always defaults to recumbent, and a
            ' child does so only when IsLessThan2Years is true. For example, a child of 30 months
            ' defaults to standing.
            If Participant.Member.WicStatusCode = WicStatusCode.Infant Or Participant.Member.WicStatusCode = WicStatusCode.Child And IsLessThan2Years() Then
                radPositionRecumbent.Checked = True
            Else
                radPositionStanding.Checked = True
            End If
        End If

    End Sub

    Private Sub LoadMeasurementSource()

        Dim mAnthropMeasurementSourcecollection As New DictionaryListItems
        Dim mAnthropMeasurementSourceItem As DictionaryListItem
        ' Gets the measurement source list from the dictionary, adds an empty entry, and sorts the
        ' list by SortValue before binding it.
        mAnthropMeasurementSourcecollection = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.AnthropMeasurementSourceType, True, False)
        mAnthropMeasurementSourceItem = New DictionaryListItem

        mAnthropMeasurementSourceItem.ExternalID = ""
        mAnthropMeasurementSourceItem.Description = ""

        mAnthropMeasurementSourcecollection.Add(mAnthropMeasurementSourceItem)
        mAnthropMeasurementSourcecollection.Sort("SortValue", SortDirection.Ascending)
        With cboMeasurementSource
            ' A new BindingContext gives this combo box its own currency manager, so its selection
            ' does not follow other controls bound on the form.
            .BindingContext = New BindingContext
            .DataSource = mAnthropMeasurementSourcecollection
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
            ' Starts with nothing selected. Initialize then chooses the default by ExternalID.
            .SelectedIndex = -1
        End With

        mAnthropMeasurementSourcecollection = Nothing
        mAnthropMeasurementSourceItem = Nothing
        

    End Sub

    Private Sub LoadPossibleIncorrectMeasurementReason()

        Dim mPossibleIncorrectMeasurementReasoncollection As New DictionaryListItems
        Dim mPossibleIncorrectMeasurementReasonItem As New DictionaryListItem
        ' Same pattern as LoadMeasurementSource: the dictionary list plus an empty entry, sorted
        ' by SortValue and bound with its own BindingContext. The reason stays unselected until
        ' the user chooses one.
        mPossibleIncorrectMeasurementReasoncollection = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.AnthropIncorrectReason, True, False)

        mPossibleIncorrectMeasurementReasonItem.ExternalID = ""
        mPossibleIncorrectMeasurementReasonItem.Description = ""

        mPossibleIncorrectMeasurementReasoncollection.Add(mPossibleIncorrectMeasurementReasonItem)
        mPossibleIncorrectMeasurementReasoncollection.Sort("SortValue", SortDirection.Ascending)

        cboPossibleMeasurementIncorrectReason.BindingContext = New BindingContext
        With cboPossibleMeasurementIncorrectReason
            .DataSource = mPossibleIncorrectMeasurementReasoncollection
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
        End With
        cboPossibleMeasurementIncorrectReason.SelectedIndex = -1

        mPossibleIncorrectMeasurementReasoncollection = Nothing
        mPossibleIncorrectMeasurementReasonItem = Nothing


    End Sub

    Protected Sub GetControlValues()
        ' Reuses an existing contact object if a derived form has already set one. Otherwise it
        ' creates a new contact.
        If mAnthropContact Is Nothing Then
            mAnthropContact = New AnthropContact
        End If

        ' An empty date control yields DBNull, which becomes Nothing on the contact.
        If uccMeasurementDate.Value IsNot System.DBNull.Value Then
            mAnthropContact.MeasurementDate = uccMeasurementDate.Value
        Else
            mAnthropContact.MeasurementDate = Nothing
        End If

        If radPositionRecumbent.Checked = True Then
            mAnthropContact.WasRecumbent = True
        Else
            mAnthropContact.WasRecumbent = False
        End If
        mAnthropContact.StateWicId = Participant.StateWicId

        ' A missing selection is stored as an empty code, not as Nothing. The measurement source
        ' is handled the same way further down.
        If Not cboPossibleMeasurementIncorrectReason.SelectedIndex = -1 Then
            mAnthropContact.IncorrectReasonCode = cboPossibleMeasurementIncorrectReason.SelectedValue.ToString
        Else
            mAnthropContact.IncorrectReasonCode = ""
        End If

        ' Blank numeric fields are stored as 0. Verify has already refused blanks on the OK path,
        ' so this matters only for other callers.
        If umeInches.Text.Trim.Length <> 0 Then
            mAnthropContact.LengthInches = CInt(umeInches.Text)
        Else
            mAnthropContact.LengthInches = 0
        End If

        If nupEighths.Text.Trim.Length <> 0 Then
            mAnthropContact.LengthEighths = CInt(nupEighths.Text)
        Else
            mAnthropContact.LengthEighths = 0
        End If

        If nupOunces.Text.Trim.Length <> 0 Then
            mAnthropContact.WeightOunces = CInt(nupOunces.Text)
        Else
            mAnthropContact.WeightOunces = 0
        End If

        If umePounds.Text.Trim.Length <> 0 Then
            mAnthropContact.WeightPounds = CInt(umePounds.Text)
        Else
            mAnthropContact.WeightPounds = 0
        End If

        ' The participant's current WIC status is copied only when the measurement is dated today
        ' and the status is not empty. Back-dated measurements keep whatever status the contact
        ' already had.
        If EditingOnMeasurementDate = True Then
            If Participant.Member.WicStatusCode <> String.Empty Then
                mAnthropContact.WicStatusCode = Participant.Member.WicStatusCode
            End If
        End If

        If Not cboMeasurementSource.SelectedIndex = -1 Then
            mAnthropContact.MeasurementSource = cboMeasurementSource.SelectedValue.ToString
        Else
            mAnthropContact.MeasurementSource = ""
        End If

        mAnthropContact.DoNotPlot = chkDoNotPlot.Checked

        ' The certification start date is stamped only when the form is editable, a certification
        ' exists, and no mid-certification assessment is in progress.
        If Not IsViewOnly Then
            If Participant.Certification IsNot Nothing AndAlso Not Participant.IsMidCertificationAssessmentInProcess() Then ' CAR-2694
                mAnthropContact.CertificationStartDate = Participant.Certification.StartDate
            End If
        End If
    End Sub

    Private Function GetRecentAnthropContact() As AnthropContact
        ' Sorts the participant's own contact list in place, newest first, and returns its first
        ' item. The side effect is that the participant's list stays reordered afterwards.
        Dim lAnthropContacts As AnthropContacts = mParticipant.AnthropContacts
        If mParticipant.AnthropContacts.Count > 0 Then
            lAnthropContacts.Sort("MeasurementDate", SortDirection.Descending)
            Return mParticipant.AnthropContacts(0)
        Else
            Return Nothing
        End If
    End Function

    Private Sub CalculateAge()
        ' For a pregnant participant with a recorded LMP date, the age text is measured from the
        ' LMP date, with the fourth argument True. Without an LMP date it falls back to the date
        ' of birth.
        If mParticipant.Member.WicStatusCode = WicStatusCode.Pregnant Then
            If Participant.Pregnancy IsNot Nothing AndAlso _
               DateTime.Compare(Participant.Pregnancy.LmpStartDate, DateTime.MinValue) <> 0 Then
                lblAgeValue.Text = DescriptiveValueOfAge(mParticipant.Pregnancy.LmpStartDate, _
                                                         mParticipant.Member.WicStatusCode, CDate(uccMeasurementDate.Value), True, False, False)
            Else
                lblAgeValue.Text = DescriptiveValueOfAge(mParticipant.Member.DateOfBirth, _
                                                         mParticipant.Member.WicStatusCode, CDate(uccMeasurementDate.Value), False, False, False)
            End If
        ElseIf mParticipant.Member.WicStatusCode = WicStatusCode.Child Then
            ' Children get a plain "N Year(s) and M Months" text built from GetAge, measured to
            ' the measurement date.
            Dim lValue As New System.Text.StringBuilder
            Dim lAge As New Age()
            GetAge(mParticipant.Member.DateOfBirth, CDate(uccMeasurementDate.Value), lAge)

            With lValue
                .Append(lAge.Years)
                .Append(" Year(s) and ")
                .Append(lAge.Months)
                .Append(" Months ")
            End With
            lblAgeValue.Text = lValue.ToString()
        Else
            ' Every other status uses DescriptiveValueOfAge from the date of birth.
            lblAgeValue.Text = DescriptiveValueOfAge(mParticipant.Member.DateOfBirth, _
                                                     mParticipant.Member.WicStatusCode, CDate(uccMeasurementDate.Value), False, False, False)
        End If

    End Sub

    ''' <summary>
    ''' Fills the BMI label only when all four fields hold text, and clears it otherwise. Nothing is
    ''' calculated when the date of birth is DateTime.MinValue. For pregnant or postpartum women, it
    ''' also recalculates the pre-pregnancy BMI and stores it on the participant.
    ''' </summary>
    Friend Sub CalculateBodyMassIndex()
        'Only when all the four fields have data, conduct the calculation
        If umeInches.Text <> "" AndAlso umePounds.Text <> "" AndAlso nupEighths.Text <> "" AndAlso nupOunces.Text <> "" Then
            Dim lCalculator As New WIC.Charting.CdcStatisticsCalculator
            Dim lGender As WIC.Charting.CdcStatisticsCalculator.GenderTypeEnum
            If DateTime.Compare(mParticipant.Member.DateOfBirth, DateTime.MinValue) <> 0 Then
                Dim lParticipantAge As New Age
                ' Age here is measured to the measurement date, or to today when no date is
                ' entered.
                Dim lAgeDate As Date = Today
                If uccMeasurementDate.Value IsNot System.DBNull.Value Then
                    lAgeDate = CDate(uccMeasurementDate.Value)
                End If
                GetAge(mParticipant.Member.DateOfBirth, lAgeDate, lParticipantAge)
                'BMI is not calculated for the participant to less than 2 years age rather "N/A" is shown instead.
                If (lParticipantAge.Years >= 2) Then
                    ' Participants younger than 2 years at the measurement date are shown "N/A"
                    ' instead of a BMI.
                    Dim lHeightCm As Double, lWeightKg As Double
                    ' Any gender code other than "M" is treated as female by the calculator.
                    If mParticipant.Member.GenderCode = "M" Then
                        lGender = WIC.Charting.CdcStatisticsCalculator.GenderTypeEnum.MALE
                    Else
                        lGender = WIC.Charting.CdcStatisticsCalculator.GenderTypeEnum.FEMALE
                    End If
                    If Not (umePounds.Text.Trim() = String.Empty) And Not (umeInches.Text.Trim() = String.Empty) Then
                        ' Combines the parts before converting. For example, 40 in + 3 eighths =
                        ' 40.375 in, and 30 lb + 8 oz = 30.5 lb. Both values are then passed to
                        ' the statistics calculator in metric.
                        lHeightCm = WIC.Charting.CdcStatisticsCalculator.InchesToCm(Val(umeInches.Text) + Val(nupEighths.Text) * MultFactorEighths, False)
                        lWeightKg = WIC.Charting.CdcStatisticsCalculator.LbsToKg(Val(umePounds.Text) + Val(nupOunces.Text.Trim()) * MultFactorOunces, False)
                        ' The first argument of GetBmiStatistics is passed as 0 here and in the
                        ' recalculations below. The "##.#" format keeps one decimal, e.g. 22.46
                        ' shows as "22.5".
                        lblBodyMassIndexValue.Text = Format(lCalculator.GetBmiStatistics(0, lGender, lHeightCm, lWeightKg).Bmi, "##.#")
                    End If
                Else
                    lblBodyMassIndexValue.Text = "N/A"
                End If

                ' The recalculation below uses the participant's stored data, not the values being
                ' typed, and writes only to the Pregnancy or Postpartum object. The BMI label is
                ' not changed by it.
                If mParticipant.WicStatus() = WicStatusCode.Pregnant Then 'notifiable conditions do not apply to Pregnant women

                    ' Runs only when the IsHidePrePregnancyHeight business rule is on and a
                    ' pre-pregnancy weight has been recorded.
                    If BusinessRules.IsHidePrePregnancyHeight = True _
                                AndAlso mParticipant.Pregnancy IsNot Nothing _
                                    AndAlso mParticipant.Pregnancy.PrePregnancyWeight <> "" Then

                        'PREPREGNANCY BMI has to be recalculated with use of last participant's height. It is done here...
                        
                        ' *** Ensure we have the recent contacts ***
                        If mParticipant.AnthropContacts Is Nothing Then
                            ' If contacts were not loaded, the participant is fetched again from
                            ' the service and replaces mParticipant, and therefore the Participant
                            ' property as well. If there are still no contacts, the method ends.
                            mParticipant = Instance.ParticipantServicesAgent().GetParticipant(mParticipant.Member.StateWicId)
                            If mParticipant.AnthropContacts Is Nothing Then Exit Sub
                        End If

                        ' *** Get most recent contact ***
                        Dim lRecentHeight As AnthropContact = mParticipant.AnthropContacts.GetRecentAnthropcontact
                        ' Without a most recent contact there is no height to use, so the method
                        ' jumps to the end.
                        If lRecentHeight Is Nothing Then GoTo _Exit

                        ' *** Compute current BMI value ***
                        Dim lHeightInEighth As Decimal = lRecentHeight.LengthInches + (lRecentHeight.LengthEighths * 0.125)
                        Dim lHeightInCm As Double = CdcStatisticsCalculator.InchesToCm(Convert.ToDouble(lHeightInEighth), False)
                        Dim lWeightInKg As Double = CdcStatisticsCalculator.LbsToKg(mParticipant.Pregnancy.PrePregnancyWeight, False)

                        Dim lBMI As Double = lCalculator.GetBmiStatistics(0, CdcStatisticsCalculator.GenderTypeEnum.FEMALE, lHeightInCm, lWeightInKg).Bmi

                        ' *** Assign results to Pregnancy BMI(s) ***
                        mParticipant.Pregnancy.PrepregBMI = lBMI.ToString("##.#")
                    End If
                ElseIf mParticipant.WicStatus() = WicStatusCode.BreastFeeding OrElse mParticipant.WicStatus() = WicStatusCode.NonBreastFeeding Then
                    'when this is true notification should be broadcast
                    'base on rules and this scenario is not possible
                    'just coded in to handle this circumstance

                    If mParticipant.Pregnancy Is Nothing AndAlso _
                        mParticipant.Postpartum.WeightAtDelivery <> "" Then

                        'POSTPARTUM BMI has to be recalculated with use of last participant's height. It is done here...
                        
                        ' *** Ensure we have the recent contacts ***
                        If mParticipant.AnthropContacts Is Nothing Then
                            ' Same reload and early exit as in the pregnant branch.
                            mParticipant = Instance.ParticipantServicesAgent().GetParticipant(mParticipant.Member.StateWicId)
                            If mParticipant.AnthropContacts Is Nothing Then Exit Sub
                        End If

                        ' *** Get most recent contact ***
                        Dim lRecentHeight As AnthropContact = mParticipant.AnthropContacts.GetRecentAnthropcontact
                        If lRecentHeight Is Nothing Then GoTo _Exit

                        ' *** Compute current BMI value ***
                        Dim lHeightInEighth As Decimal = lRecentHeight.LengthInches + (lRecentHeight.LengthEighths * 0.125)
                        Dim lHeightInCm As Double = CdcStatisticsCalculator.InchesToCm(Convert.ToDouble(lHeightInEighth), False)
                        ' Weight at delivery minus weight gained is taken as the pre-pregnancy
                        ' weight. For example, 160 − 25 = 135 lb.
                        Dim lWeightInKg As Double = CdcStatisticsCalculator.LbsToKg(mParticipant.Postpartum.WeightAtDelivery - mParticipant.Postpartum.WeightGained, False)

                        Dim lBMI As Double = lCalculator.GetBmiStatistics(0, CdcStatisticsCalculator.GenderTypeEnum.FEMALE, lHeightInCm, lWeightInKg).Bmi

                        ' *** Assign results to Postpartum BMI(s) ***
                        mParticipant.Postpartum.PrepregBMI = lBMI.ToString("##.#")
                    End If
                End If
            End If
            lCalculator = Nothing
            lGender = Nothing
        Else
            ' Any empty field clears the BMI label, so a stale value never stays next to an
            ' incomplete entry.
            lblBodyMassIndexValue.Text = ""
        End If
' Target of the GoTo statements above, used when no recent contact exists.
_Exit:
    End Sub

    Private Function HasMeasurementPositionStanding() As Boolean
        Dim count As Integer = 0
        ' Returns True as soon as any earlier contact was measured standing. Returns False when
        ' there are no contacts or all of them were recumbent.
        If Participant.AnthropContacts IsNot Nothing Then
            For Each lAnthropContact As AnthropContact In Participant.AnthropContacts
                If Not lAnthropContact.WasRecumbent Then
                    Return True
                End If
            Next
        End If

        Return False
    End Function

    Private Function IsLessThan2Years() As Boolean
        If Not (Participant.Member Is Nothing) Then
            ' Age is measured to today, not to the measurement date, and exactly 24 months still
            ' counts as true.
            If GetAgeInMonths(Participant.Member.DateOfBirth, Date.Today) <= 24 Then
                Return True
            End If
            Return False
        End If

    End Function

    Protected Overridable Sub OnFormLoad()
        ' Overridable, and called by the Load handler between Initialize and
        ' SetEditableControlsStateByFormMode.
        Text = FormTitle
    End Sub

    Protected Overridable Sub OnOkButtonClick()
        ' ValidateMeasurementDate clears the rules collection, so it must run before Verify.
        ' Otherwise the rules added by Verify would be lost.
        ClearHalo()
        ValidateMeasurementDate()
        Verify()
        If mBrokenRules.Count > 0 Then
            ' Throwing skips the save and leaves DialogResult unset, so the form stays open.
            ' btnOK_Click catches the exception and passes it to HandleException.
            Throw New FormVerificationException(mBrokenRules)
        End If

        GetControlValues()
        ' The service's returned contact replaces the local one, so the object added to the
        ' participant below is the saved version.
        mAnthropContact = Instance.ParticipantServicesAgent().SaveAnthropContact(mAnthropContact)

        If mParticipant.CertHistoryControl.CertHistoryType Is Nothing Then
            ' The staff task is recorded only when the cert history control has no cert history
            ' type set.
            Instance.SystemServicesAgent().RecordStaffTask(StaffTask.HeightWeight, 1)
        End If

        Me.Participant.AnthropContacts.Add(mAnthropContact)

        'Update the CertHistory
        Dim certHistoryManager As New CertHistoryManager()
        certHistoryManager.UpdateCertHistory(mParticipant, WIC.Common.Enums.CertStepType.HeightWeight, _
                                                    CertificationStepTypeEnum.HeightWeight, True)
        ' Setting DialogResult on a form shown modally closes it. This is reached only after a
        ' successful save.
        DialogResult = DialogResult.OK

    End Sub


    '***************************************************************************************
    'This validation is also done down the line based on DRALENIA.BPDS.Windows.Forms.FormBase.
    '
    'VerifyRequirement will throw the "Requirement" broken rules collection when a field 
    'is blank. However, we want to be on the safer side. Some times the BusinessObject 
    'may assign different value, rather that exception value, and we need to handle this 
    'differently. Therefore we are checking and verifing if the value is not empty before 
    'assigning to BusinessObject.

    Protected Sub Verify()
        ' Every check adds to mBrokenRules instead of stopping at the first failure, so all
        ' problems are reported together. Eighths and ounces are required, even when their value
        ' would be 0.
        If nupEighths.Text.Trim.Length = 0 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, _
                            mResourceManager.GetString(10032).Replace("{Control Label}", lblEights.Text), _
                            String.Empty, CStr(nupEighths.Tag))
        End If

        If nupOunces.Text.Trim.Length = 0 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, _
                              mResourceManager.GetString(10032).Replace("{Control Label}", lblOunces.Text), _
                              String.Empty, CStr(nupOunces.Tag))
        End If

        ' Inches and Pounds errors use literal field keys, while the other errors use the
        ' control's Tag as the key.
        If umeInches.Text.Trim.Length = 0 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, _
                              mResourceManager.GetString(10032).Replace("{Control Label}", lblInches.Text), _
                              String.Empty, "Inches")
        Else
            'Inches 1-40=inf
            'Inches 12-60 = children
            'Inches bigger 40 - everyone else
            If Participant.Member.WicStatusCode = WicStatusCode.Infant Then
                ' Limits are inclusive, e.g. an infant at 40 inches passes and at 41 inches fails.
                If ((CInt(umeInches.Text) >= MinimumInchesForInfant And CInt(umeInches.Text) <= MaximumInchesForInfant)) Then
                Else
                    mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, _
                               mResourceManager.GetString(10109).Replace("{lower limit}", MinimumInchesForInfant.ToString()).Replace("{upper limit}", MaximumInchesForInfant.ToString()), _
                               String.Empty, "Inches")
                End If
            ElseIf Participant.Member.WicStatusCode = WicStatusCode.Child Then
                If ((CInt(umeInches.Text) >= MinimumInchesForChild And CInt(umeInches.Text) <= MaximumInchesForChild)) Then
                Else
                    mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, _
                               mResourceManager.GetString(10109).Replace("{lower limit}", MinimumInchesForChild.ToString()).Replace("{upper limit}", MaximumInchesForChild.ToString()), _
                               String.Empty, "Inches")
                End If
            ElseIf Participant.Member.WicStatusCode = WicStatusCode.Pregnant Or _
                    Participant.Member.WicStatusCode = WicStatusCode.NonBreastFeeding Or _
                    Participant.Member.WicStatusCode = WicStatusCode.BreastFeeding Then
                If ((CInt(umeInches.Text) >= MinimumInchesForOthers And CInt(umeInches.Text) <= MaximumInchesForOthers)) Then
                Else
                    mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, _
                               mResourceManager.GetString(10109).Replace("{lower limit}", MinimumInchesForOthers.ToString()).Replace("{upper limit}", MaximumInchesForOthers.ToString()), _
                               String.Empty, "Inches")
                End If
            End If
        End If

        ' Pound ranges depend on WIC status in the same way as inches. A status outside the listed
        ' ones skips the range check.
        If umePounds.Text.Trim.Length = 0 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, _
                              mResourceManager.GetString(10032).Replace("{Control Label}", lblPounds.Text), _
                              String.Empty, "Pounds")
        Else
            If Participant.Member.WicStatusCode = WicStatusCode.Infant Then
                If ((CInt(umePounds.Text) >= MinimumPoundsForInfant And CInt(umePounds.Text) <= MaximumPoundsForInfant)) Then
                Else
                    mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, _
                               mResourceManager.GetString(10110).Replace("{lower limit}", MinimumPoundsForInfant.ToString()).Replace("{upper limit}", MaximumPoundsForInfant.ToString()), _
                               String.Empty, "Pounds")
                End If

                If (nupOunces.Text.Trim.Length <> 0) Then
                    ' Rejects an infant weight of exactly 0 lb 0 oz. For example, 0 lb 1 oz
                    ' passes, because the pound range for infants starts at 0.
                    If (CInt(umePounds.Text) = 0) And (CInt(nupOunces.Text) < 1) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, _
                                    "Weight must be greater than zero pounds and zero ounces.", _
                                    String.Empty, String.Empty)
                    End If
                End If

                If nupOunces.Text.Trim.Length <> 0 Then
                    ' Only infants are held to MaximumOuncesForInfants. Children and adults are
                    ' not limited on ounces here.
                    If CInt(nupOunces.Text) > MaximumOuncesForInfants Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, _
                            mResourceManager.GetString(10055).Replace("{Control Label}", "Birth Weight Ozs"), _
                            String.Empty, CStr(nupOunces.Tag))
                    End If
                End If

            ElseIf Participant.Member.WicStatusCode = WicStatusCode.Child Then
                If ((CInt(umePounds.Text) >= MinimumPoundsForChild And CInt(umePounds.Text) <= MaximumPoundsForChild)) Then
                Else
                    mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, _
                               mResourceManager.GetString(10110).Replace("{lower limit}", MinimumPoundsForChild.ToString()).Replace("{upper limit}", MaximumPoundsForChild.ToString()), _
                               String.Empty, "Pounds")
                End If

            ElseIf Participant.Member.WicStatusCode = WicStatusCode.Pregnant Or _
                    Participant.Member.WicStatusCode = WicStatusCode.NonBreastFeeding Or _
                    Participant.Member.WicStatusCode = WicStatusCode.BreastFeeding Then
                If ((CInt(umePounds.Text) >= MinimumPoundsForOther And CInt(umePounds.Text) <= MaximumPoundsForOthers)) Then
                Else
                    mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, _
                               mResourceManager.GetString(10110).Replace("{lower limit}", MinimumPoundsForOther.ToString()).Replace("{upper limit}", MaximumPoundsForOthers.ToString()), _
                               String.Empty, "Pounds")
                End If
            End If

        End If
    End Sub

    'enables and disables controls based upon what mode the form is in
    Public Sub SetEditableControlsStateByFormMode()

        ' The controls are gathered by name so that one loop can apply the rules for the current
        ' mode. The loop only disables or hides controls and never enables or shows them again.
        Dim mControlsCollection As New Generic.Dictionary(Of String, Control)
        mControlsCollection.Add(Me.cboPossibleMeasurementIncorrectReason.Name, Me.cboPossibleMeasurementIncorrectReason)
        mControlsCollection.Add(Me.radPositionRecumbent.Name, Me.radPositionRecumbent)
        mControlsCollection.Add(Me.radPositionStanding.Name, Me.radPositionStanding)
        mControlsCollection.Add(Me.umeInches.Name, Me.umeInches)
        mControlsCollection.Add(Me.umePounds.Name, Me.umePounds)
        mControlsCollection.Add(Me.nupOunces.Name, Me.nupOunces)
        mControlsCollection.Add(Me.uccMeasurementDate.Name, Me.uccMeasurementDate)
        mControlsCollection.Add(Me.chkDoNotPlot.Name, Me.chkDoNotPlot)
        mControlsCollection.Add(Me.nupEighths.Name, Me.nupEighths)
        mControlsCollection.Add(Me.cboMeasurementSource.Name, Me.cboMeasurementSource)

        ' IDS task: 830

        Dim lSecurity As Boolean = WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Create, Security.FeatureTypeEnum.HistoricalHeightWeight)

        Dim myPrimaryControl As Control
        For Each myPrimaryControl In mControlsCollection.Values
            Dim lName As String = myPrimaryControl.Name
            Select Case lName
                Case Me.uccMeasurementDate.Name
                    ' The measurement date is editable only in Add mode. In every other mode it is
                    ' disabled.
                    Select Case mFormMode
                        Case FormModeTypeEnum.Add
                            ' Evaluate is simple Case below
                        Case Else
                            myPrimaryControl.Enabled = False
                    End Select

                Case Me.chkDoNotPlot.Name
                    Select Case mFormMode
                        ' The do-not-plot box is always hidden while adding. In Modify and
                        ' ViewOnly modes it is hidden only without the permission above.
                        Case FormModeTypeEnum.Add
                            myPrimaryControl.Visible = False
                        Case FormModeTypeEnum.Modify
                            If lSecurity = False Then
                                myPrimaryControl.Visible = False
                            End If
                        Case FormModeTypeEnum.ViewOnly
                            If lSecurity = False Then
                                myPrimaryControl.Visible = False
                            End If
                    End Select

                Case Else
                    ' In Modify and ViewOnly modes, all other fields stay enabled only when the
                    ' measurement date is today, as decided by EditingOnMeasurementDate.
                    Select Case mFormMode 'Evaluate not allowed below
                        Case FormModeTypeEnum.Add
                        Case FormModeTypeEnum.Modify
                            If Not EditingOnMeasurementDate Then
                                myPrimaryControl.Enabled = False
                            End If
                        Case FormModeTypeEnum.ViewOnly
                            If Not EditingOnMeasurementDate Then
                                myPrimaryControl.Enabled = False
                            End If
                    End Select
            End Select
        Next myPrimaryControl
    End Sub

#End Region

#Region " Event Handlers "

    Private Sub frmAddHeightWeight_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The help file path is chosen by application mode. A mode not listed here leaves the help
        ' namespace unchanged.
        If WIC.Common.Utilities.ApplicationMode = ApplicationModeType.Local Then
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(MainExecutableEnum.WIC, MainExecutableModeEnum.LocalIntake)
        ElseIf WIC.Common.Utilities.ApplicationMode = ApplicationModeType.Central Then
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(MainExecutableEnum.WIC, MainExecutableModeEnum.CentralIntake)
        ElseIf WIC.Common.Utilities.ApplicationMode = ApplicationModeType.LocalAgency Then
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(MainExecutableEnum.WIC, MainExecutableModeEnum.LocalAgency)
        End If

        Cursor = Cursors.WaitCursor
        Try
            Icon = mResourceManager.GetIcon(4003)
            ' The order matters: Initialize resets fields and the mode, OnFormLoad may adjust
            ' them, and only then are controls locked for the final mode.
            Initialize()
            OnFormLoad()
            SetEditableControlsStateByFormMode()
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim InchesValue As Integer
            ' Warns about a suspiciously low height before saving. If the inches text is not an
            ' integer, the warning is skipped and Verify reports the problem instead.
            If Integer.TryParse(umeInches.Text, InchesValue) Then  ' false if we can't convert the Inches value

                Dim message As String = "The height measurement (" + InchesValue.ToString
                Dim lAge As New Age
                Dim lAgeDate As Date = Today
                ' Age is measured to the measurement date, or to today when no date is entered.
                ' This is the same rule that CalculateBodyMassIndex uses.
                If uccMeasurementDate.Value IsNot System.DBNull.Value Then lAgeDate = CDate(uccMeasurementDate.Value)
                GetAge(mParticipant.Member.DateOfBirth, lAgeDate, lAge)

                ' The fraction is shown unless the eighths field reads "0". For example, 30 inches
                ' and 3 eighths give "(30 3/8)".
                If nupEighths.Text.Trim <> "0" Then
                    message = message & " " & nupEighths.Text.Trim & "/8)"
                Else
                    message = message & ")"
                End If

                message = message & " falls below the lowest point on the growth grid.  Is the value correct?"

                ' The warning threshold uses the age at the measurement date. At age 2 or older it is
                ' below 31 inches; younger than 2 it is below 16 inches.
                If lAge.Years >= 2 Then
                    If InchesValue < 31 Then
                        If MessageBox.Show(message, Me.Text, MessageBoxButtons.YesNo, _
                                                            MessageBoxIcon.Question) <> DialogResult.Yes Then
                            ' Answering anything but Yes leaves the Try block, so the save and
                            ' risk factor steps are skipped. The Finally block still resets the
                            ' cursor.
                            Exit Try
                        End If
                    End If
                Else
                    If InchesValue < 16 Then
                        If MessageBox.Show(message, Me.Text, MessageBoxButtons.YesNo, _
                                                            MessageBoxIcon.Question) <> DialogResult.Yes Then
                            Exit Try
                        End If
                    End If
                End If
            End If

            ' Any broken rule or save failure throws here, so the risk factor step below runs only
            ' after a successful save.
            OnOkButtonClick()
            '*********************WIN-3030*****************
            'ASSIGN RISK FACTORS
            If (BusinessRules.IsAssignRiskFactorsAllowed AndAlso Participant.Certification IsNot Nothing AndAlso Not mParticipant.Member.InvokedByCGS) Then
                WIC.Common.Logger.Write("Add Risk Factors - frmAddHeightWeight - SaveRiskFactors")
                Dim lNeedsUpdate As Boolean = Instance.ParticipantServicesAgent().HasChangeInRiskfactors(Participant.Member.StateWicId)
                If lNeedsUpdate Then
                    ' The service returns the updated participant, which replaces the one held by
                    ' this form.
                    Participant = Instance.ParticipantServicesAgent().SaveRiskFactors(Participant)
                    If mParticipant.CertificationRiskFactors.Count = 0 Then
                        ' ONLY this message, when no risk factors msg is displayed
                        MsgBox("No risk factors assigned to the current certification.", MsgBoxStyle.Exclamation, "Certification Risk Factors")
                    End If
                End If
            End If
            '**************************************WIN-3030*************************************
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Trims all four fields whenever any of them loses focus, so that the emptiness checks in
    ''' CalculateBodyMassIndex treat blanks as empty.
    ''' </summary>
    Private Sub CalculateBMI(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeInches.LostFocus, umePounds.LostFocus, nupEighths.LostFocus, nupOunces.LostFocus
        Cursor = Cursors.WaitCursor
        Try
            nupEighths.Text = nupEighths.Text.Trim
            nupOunces.Text = nupOunces.Text.Trim
            umePounds.Text = umePounds.Text.Trim
            umeInches.Text = umeInches.Text.Trim
            CalculateBodyMassIndex()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub umeInches_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeInches.Click
        ' Clicking into a field with text selects all of it, so the next keystroke replaces the
        ' value. An empty field just gets the caret at the start.
        If umeInches.Text.Trim.Length <> 0 Then
            umeInches.SelectAll()
        Else
            umeInches.Select(0, 0)
        End If
    End Sub
    Private Sub umePounds_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umePounds.Click
        If umePounds.Text.Trim.Length <> 0 Then
            umePounds.SelectAll()
        Else
            umePounds.Select(0, 0)
        End If
    End Sub
    Private Sub nupEights_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Selects the whole text of the eighths field.
        nupEighths.Select(0, nupEighths.Text.Length)
    End Sub
    Private Sub nupOunces_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Selects the whole text of the ounces field.
        nupOunces.Select(0, nupOunces.Text.Length)
    End Sub

    Private Sub uccMeasurementDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Up and Down keys are swallowed while no date is entered.
        If uccMeasurementDate.Value Is System.DBNull.Value And (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
            e.Handled = True
        End If
    End Sub


    Private Sub frmAddHeightWeight_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Releases the rules and resources. The catch block in ValidateMeasurementDate checks for
        ' Nothing because of this.
        mBrokenRules = Nothing
        mResourceManager = Nothing

    End Sub


    Private Sub uccMeasurementDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Pressing Enter in the date control triggers the OK button.
        If Asc(e.KeyChar) = CDbl(EnterKey) Then
            btnOK.PerformClick()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Sets Cancel explicitly before closing, so the caller sees that nothing was saved.
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub uccMeasurementDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
                                                Handles uccMeasurementDate.Validating
        ' Runs when focus leaves the date control, so date errors and the age label update without
        ' pressing OK.
        ValidateMeasurementDate()
    End Sub

    Private Sub ValidateMeasurementDate()
        Try
            ' Clears all rules, including any that Verify added on an earlier OK attempt, so each
            ' validation pass starts fresh.
            mBrokenRules.Clear()
            ' A disabled date control, as in any mode other than Add, is not checked at all and
            ' the age label is not refreshed.
            If uccMeasurementDate.Enabled Then
                ' The checks stop at the first failure, in this order: empty, future, more than 60
                ' days old, before birth, and not later than the latest recorded measurement.
                If uccMeasurementDate.Value Is System.DBNull.Value Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, _
                                     mResourceManager.GetString(10032).Replace("{Control Label}", "Measurement Date"), _
                                     String.Empty, CStr(uccMeasurementDate.Tag))
                ElseIf uccMeasurementDate.Value > Date.Today Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, _
                        mResourceManager.GetString(10106).Replace("{Control Label}", "Measurement Date"), _
                        String.Empty, CStr(uccMeasurementDate.Tag))
                ElseIf DateDiff(DateInterval.Day, CDate(uccMeasurementDate.Value), Date.Today) > 60 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, _
                                     mResourceManager.GetString(10108), _
                                     CStr(uccMeasurementDate.Tag), String.Empty)
                ElseIf uccMeasurementDate.Value < mParticipant.Member.DateOfBirth Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, _
                                     mResourceManager.GetString(10532), _
                                     CStr(uccMeasurementDate.Tag), String.Empty)
                Else

                    Dim rceanthropcontact As AnthropContact
                    ' GetRecentAnthropContact also reorders the participant's contacts by date,
                    ' newest first.
                    rceanthropcontact = GetRecentAnthropContact()
                    ' The new date must be strictly later than the latest recorded measurement, so
                    ' a second entry on the same day is refused.
                    If Not (rceanthropcontact Is Nothing) AndAlso uccMeasurementDate.Value <= rceanthropcontact.MeasurementDate Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, _
                                         mResourceManager.GetString(10107), _
                                         CStr(uccMeasurementDate.Tag), String.Empty)
                    End If

                End If

                ' The age is shown only for a valid date. Any broken rule blanks the age label.
                If mBrokenRules.Count = 0 Then
                    CalculateAge()
                Else
                    lblAgeValue.Text = ""
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
            ' The exception message is turned into a breaking rule, so the OK path still stops
            ' after an unexpected error during date validation.
            If mBrokenRules IsNot Nothing Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, ex.Message, _
                                 CStr(uccMeasurementDate.Tag), String.Empty)
            End If
        End Try
    End Sub

#End Region

End Class
