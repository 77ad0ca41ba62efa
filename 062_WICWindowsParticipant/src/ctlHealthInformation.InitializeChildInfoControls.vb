' Fills the child breastfeeding, birth, mother-link and food-package controls from the loaded
' participant, and sets which of them can be edited. InitializeChildInfoControls first detaches
' selection handlers and binds the dictionary lists. It then loads values from mParticipant.Child,
' and, when no birth measurements are stored, from the mother's postpartum infant record fetched
' through ServiceAgents. After that it works out enabled states from the breastfeeding answers,
' the child's age, the certification and the application mode. The reasons-stopped handler is
' reattached only at the very end, so selections made during loading never reach it.
#Region "Imports Statements"

Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.DataAccess
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win

Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Windows.Common
Imports WIC.Windows.Vendor
Imports WIC.Windows.CaseloadMgmt
Imports WIC.Windows.FoodInstruments
Imports WIC.Security

#End Region

Partial Public Class ctlHealthInformation
    Inherits ctlParticipantControlBase

#Region "Sub/Procedures"

#Region "InitializeChildInfoControls"
    Private Sub InitializeChildInfoControls()

        ' Detached for the whole method and reattached as the last step, so every selection made
        ' below while loading stored reasons stays silent in
        ' lstBreastfeedReasonsStopped_SelectedIndexChanged.
        RemoveHandler lstBreastfeedReasonsStopped.SelectedIndexChanged, AddressOf lstBreastfeedReasonsStopped_SelectedIndexChanged


        ' Runs before the breastfeeding controls are bound, so the radio and checkbox states read
        ' further down reflect whatever this call leaves behind.
        SetEverBreastfedTab()

        ' Detached only while the data source is bound. It is reattached right after, so the later
        ' SelectedValue assignment from the stored breastfeeding amount code does raise
        ' cboBreastfeedamount_SelectedIndexChanged.
        RemoveHandler cboBreastfeedamount.SelectedIndexChanged, AddressOf cboBreastfeedamount_SelectedIndexChanged

        'BreastFeedAmount
        Dim bfAmtDL As DictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.RiskAssessmentBreastfeedingAmount, True, False)
        With cboBreastfeedamount
            ' A fresh BindingContext gives this combo its own currency manager, so its position is
            ' not shared with other controls bound to the same list object.
            .BindingContext = New BindingContext
            .DataSource = bfAmtDL
            .DisplayMember = "Description"
            .ValueMember = "ExternalID"
            ' Binding selects the first item by default; -1 leaves the combo blank until a stored
            ' code is applied.
            .SelectedIndex = -1
        End With

        AddHandler cboBreastfeedamount.SelectedIndexChanged, AddressOf cboBreastfeedamount_SelectedIndexChanged

        'BreastfeedingReasonStoppedDictionary
        'Grab a list of all the reasons
        Dim bfReasonsDL As DictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.BreastFeedingStoppedReasons, False, False)
        ' Same binding pattern as the amount combo: Description is shown, and ExternalID is the
        ' value later matched against stored reason codes.
        With Me.lstBreastfeedReasonsStopped
            .BindingContext = New BindingContext
            .DataSource = bfReasonsDL
            .DisplayMember = "Description"
            .ValueMember = "ExternalID"
            ' ClearSelected together with SelectedIndex -1 clears every selection in the
            ' multi-item list, not only the current index.
            .ClearSelected()
            .SelectedIndex = -1
        End With


        ' Must run before cboBirthFacility.SelectedValue is assigned further down, so the combo
        ' has items to match the child's HealthFacilityId against.
        LoadHealthFacility()

        ' Tests the radio states as they stand at this point, before the child's HasEverBreastfed
        ' code is applied to the radios further down. A "Yes" opens the date fields, except in
        ' view-participant mode inside the participant folder.
        If radEverBreastFedYes.Enabled = True AndAlso radEverBreastFedYes.Checked = True Then
            Me.uccDateBreastfeedingVerified.Enabled = CBool(Not (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ViewParticipant AndAlso Mode = ModeEnum.ParticipantFolder))
            Me.uccDateBreastfeedingVerified.Value = DBNull.Value
            Me.uccBreastfeedStartDate.Enabled = True
            Me.uccBreastfeedEndDate.Enabled = CBool(Not (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ViewParticipant AndAlso Mode = ModeEnum.ParticipantFolder))

        ElseIf ((radEverBreastFedNo.Enabled = True OrElse radEverBreastFedUnknown.Enabled = True) AndAlso (radEverBreastFedNo.Checked = True OrElse radEverBreastFedUnknown.Checked = True)) _
            OrElse Me.mParticipant.Child.HasEverBreastfed = "" Then
            ' A "No"/"Unknown" answer, or an empty HasEverBreastfed code, locks all breastfeeding
            ' dates and empties the reasons list.
            Me.uccDateBreastfeedingVerified.Enabled = False
            Me.uccBreastfeedStartDate.Enabled = False
            Me.uccBreastfeedEndDate.Enabled = False
            Me.lstBreastfeedReasonsStopped.Enabled = False
            Me.lstBreastfeedReasonsStopped.ClearSelected()
            Me.lstBreastfeedReasonsStopped.SelectedIndex = -1
        End If

        ' Both dates are blanked on every call. Further down they are refilled only when the child
        ' has a non-default date, so a missing date stays empty instead of keeping an earlier
        ' value.
        Me.uccBreastfeedStartDate.Value = DBNull.Value

        Me.uccBreastfeedEndDate.Value = DBNull.Value

        ' Same rule as the date fields above: editable everywhere except view-participant mode in
        ' the participant folder. Later checks for exclusive breastfeeding and view/query mode can
        ' still disable them.
        Me.uccDateSupplementalFeedingBegan.Enabled = CBool(Not (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ViewParticipant AndAlso Mode = ModeEnum.ParticipantFolder))
        Me.uccDateSolidsWereIntroduced.Enabled = CBool(Not (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ViewParticipant AndAlso Mode = ModeEnum.ParticipantFolder))

        If Me.chkBreastfeedingNow.Enabled = True Then
            Me.uccDateBreastfeedingVerified.Value = DBNull.Value

            ' Ongoing breastfeeding after a "Yes" answer has no end date, so the end-date field is
            ' locked.
            If chkBreastfeedingNow.Checked = True And radEverBreastFedYes.Enabled = True And radEverBreastFedYes.Checked = True Then
                Me.uccBreastfeedEndDate.Enabled = False
            End If
        End If

        Me.lblMotherStateWicIdValue.ForeColor = SystemColors.Highlight
        Me.lblMotherNameValue.ForeColor = SystemColors.Highlight

        ' One-way link text is the default. The mother-link block below replaces it with the
        ' two-way or no-link text when a child record is loaded.
        Me.grpWICInfo.Text = Me.StateWICInformationOneWayLink

        'This If statement is for those Child who are coming from PP wizard of PPI wizard
        If mWicStatusCode = WIC.Common.Enums.WicStatusCode.Child Or mWicStatusCode = WIC.Common.Enums.WicStatusCode.Infant Then
            If Not mParticipant.Child Is Nothing Then
                Me.chkBFBeyondOneYear.Checked = mParticipant.Child.CurrentlyBreastfedBeyondOneYear
                Me.chkDiabetesMellitusC.Checked = mParticipant.Child.DiabetesMellitus
                Me.chkHypertensionC.Checked = mParticipant.Child.Hypertension
                ' When editing the pending certification itself, the diabetes box is locked only
                ' if it is already checked and IsRiskFactorLocked reports risk factor "343" as
                ' locked.
                If IsViewOnly = False AndAlso Not mParticipant.Certification Is Nothing AndAlso mParticipant.Member.PendingCertificationId = mParticipant.Certification.CertificationId Then
                    If mParticipant.Child.DiabetesMellitus = True Then
                        If IsRiskFactorLocked("343", True) Then
                            Me.chkDiabetesMellitusC.Enabled = False
                        End If
                    End If
                Else
                    ' Outside the pending certification, both condition boxes lock when there is
                    ' no valid certification, or when a mid-certification assessment exists but is
                    ' invalid.
                    If mParticipant.Certification Is Nothing OrElse Not mParticipant.Certification.IsValid() _
                        OrElse (Not mParticipant.MidCertificationAssessment Is Nothing AndAlso Not mParticipant.MidCertificationAssessment.IsValid()) Then
                        Me.chkDiabetesMellitusC.Enabled = False
                        Me.chkHypertensionC.Enabled = False
                    End If

                    ' In this branch a diabetes flag that is already set can never be unchecked
                    ' from here.
                    If mParticipant.Child.DiabetesMellitus = True Then
                        Me.chkDiabetesMellitusC.Enabled = False
                    End If
                End If


                ' Cleared first, so a "0"/"0" pair or an unknown-birth flag leaves the fields
                ' empty rather than showing values from a previous participant.
                Me.umeBirthWeightLbs.Text = String.Empty
                Me.umeBirthWeightOzs.Text = String.Empty
                Me.umeBirthHeightIn.Text = String.Empty
                Me.umeBirthHeight8ths.Text = String.Empty
                Me.umeGestationWeeks.Text = String.Empty
                Me.chkUnknownBirthCriteria.Checked = mParticipant.Child.BirthInfoUnknown

                If chkUnknownBirthCriteria.Checked = False Then
                    ' A pair of "0" strings is treated as "not recorded". For example, pounds "7"
                    ' with ounces "0" shows 7 and 0, but "0" with "0" leaves both empty.
                    If mParticipant.Child.WeightPounds = "0" And mParticipant.Child.WeightOunces = "0" Then
                    Else
                        Me.umeBirthWeightLbs.Text = mParticipant.Child.WeightPounds
                        Me.umeBirthWeightOzs.Text = mParticipant.Child.WeightOunces
                    End If

                    If mParticipant.Child.LengthInches = "0" And mParticipant.Child.LengthEighths = "0" Then
                    Else
                        Me.umeBirthHeightIn.Text = mParticipant.Child.LengthInches
                        Me.umeBirthHeight8ths.Text = mParticipant.Child.LengthEighths
                    End If

                    Me.umeGestationWeeks.Text = mParticipant.Child.WeeksGestation
                End If

                ' Val of an empty string is 0, so this is true when every birth field is blank or
                ' zero and the unknown flag is off. In that case the values are looked up from the
                ' mother's postpartum record instead.
                If Val(Me.umeBirthWeightLbs.Text) = 0 AndAlso Val(Me.umeBirthWeightOzs.Text) = 0 AndAlso _
                    Val(Me.umeBirthHeightIn.Text) = 0 AndAlso Val(Me.umeBirthHeight8ths.Text) = 0 AndAlso _
                    Val(Me.umeGestationWeeks.Text) = 0 AndAlso Not Me.chkUnknownBirthCriteria.Checked Then

                    Me.umeBirthWeightLbs.Text = String.Empty
                    Me.umeBirthWeightOzs.Text = String.Empty
                    Me.umeBirthHeightIn.Text = String.Empty
                    Me.umeBirthHeight8ths.Text = String.Empty
                    Me.umeGestationWeeks.Text = String.Empty
                    Dim motherParticipant As New WIC.Participant.Participant()

                    ' The fallback needs a linked mother; without a MotherStateWicId the birth
                    ' fields simply stay empty.
                    If mParticipant.Child.MotherStateWicId <> "" Then
                        motherParticipant = ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mParticipant.Child.MotherStateWicId)

                        If Not motherParticipant.Postpartum Is Nothing AndAlso motherParticipant.Postpartum.PostpartumId <> 0 Then
                            ' Fetched by the mother's PostpartumId with both string arguments
                            ' empty. Compare the call further down, which passes 0 and the
                            ' mother's state WIC id instead.
                            motherParticipant.PostPartumInfants = ServiceAgents.Instance.ParticipantServicesAgent().GetPostpartumInfants(motherParticipant.Postpartum.PostpartumId, "", "")

                            If motherParticipant.PostPartumInfants.Count <> 0 Then
                                For Each infant As PostPartumInfant In motherParticipant.PostPartumInfants
                                    ' The child is matched to an infant entry by StateWicId, and
                                    ' the loop stops at the first match. Only weight and length
                                    ' are copied, so gestation weeks stays empty in this fallback.
                                    If mParticipant.Child.StateWicId = infant.StateWicId Then
                                        Me.chkUnknownBirthCriteria.Checked = mParticipant.Child.BirthInfoUnknown
                                        ' Either part being non-zero is enough. For example, 0 lbs
                                        ' 12 oz copies both values, while 0 and 0 leaves the
                                        ' fields empty.
                                        If infant.WeightPounds <> 0 OrElse infant.WeightOunces <> 0 Then
                                            Me.umeBirthWeightLbs.Text = infant.WeightPounds
                                            Me.umeBirthWeightOzs.Text = infant.WeightOunces
                                        End If

                                        If infant.LengthInches <> 0 OrElse infant.LengthEighths <> 0 Then
                                            Me.umeBirthHeightIn.Text = infant.LengthInches
                                            Me.umeBirthHeight8ths.Text = infant.LengthEighths
                                        End If

                                        'Exit the loop when found
                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                    End If
                    motherParticipant = Nothing
                End If

                If Me.chkUnknownBirthCriteria.Checked = False Then
                    ' Uses the checkbox state after the fallback above, which may have reapplied
                    ' the child's BirthInfoUnknown flag.
                    Me.cboBirthFacility.SelectedValue = mParticipant.Child.HealthFacilityId
                Else
                    Me.cboBirthFacility.SelectedValue = -1 'empty out when Unknown criteria is checked
                End If


                ' The default Date (Nothing) stands for "no date". Formatting as MM/dd/yyyy and
                ' converting back drops the time of day, so 14:20 on a given day is stored as
                ' midnight of that day.
                If Format(mParticipant.Child.MotherDateOfBirth, "MM/dd/yyyy") <> CDate(Nothing) Then
                    Me.uccMotherBirthDate.Value = CDate(Format(mParticipant.Child.MotherDateOfBirth, "MM/dd/yyyy"))
                Else
                    Me.uccMotherBirthDate.Value = DBNull.Value
                End If

                ' A non-empty MotherStateWicId marks the mother as linked. Her member record is
                ' then fetched to display her name.
                If mParticipant.Child.MotherStateWicId.Length > 0 Then
                    Me.chkMotherOnWic.Checked = True
                    Me.lblMotherStateWicIdValue.Text = mParticipant.Child.MotherStateWicId

                    Dim linkedParticipant As New WIC.Participant.Member
                    linkedParticipant = ServiceAgents.Instance.ParticipantServicesAgent().GetMember(mParticipant.Child.MotherStateWicId)

                    Dim sbName As New Text.StringBuilder()
                    With sbName
                        .Append(linkedParticipant.FirstName)
                        .Append(" ")
                        ' The middle initial is added with a period and a space only when present,
                        ' so "A", "B", "C" gives "A B. C", and an empty initial gives "A C".
                        .Append(IIf(linkedParticipant.MiddleInitial = String.Empty, "", linkedParticipant.MiddleInitial + ". "))
                        .Append(linkedParticipant.LastName)
                    End With
                    Me.lblMotherNameValue.Text = sbName.ToString
                    sbName = Nothing
                    ' The link button is switched on only when the mother checkbox itself is
                    ' editable; otherwise it keeps whatever state it already had.
                    If Me.chkMotherOnWic.Enabled = True Then
                        Me.btnLinkedParticipant.Enabled = True
                    End If

                    'Setup the two way or one way link message here
                    Dim pp As New PostPartumInfants
                    ' Looks up the postpartum infants under the mother's state WIC id. If this
                    ' member appears among them, the link is treated as two-way; otherwise it is
                    ' one-way.
                    pp = ServiceAgents.Instance.ParticipantServicesAgent().GetPostpartumInfants(0, mParticipant.Child.MotherStateWicId, "")

                    Dim membersStateWicId As Filters = New Filters()
                    ' A single equality filter on this member's StateWicId is passed to Contains
                    ' to test for membership in the infant list.
                    membersStateWicId.Add(New Filter("StateWicId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, mParticipant.Member.StateWicId), ComparerType.AndSoOn)

                    If Not pp Is Nothing AndAlso pp.Contains(membersStateWicId) Then
                        Me.grpWICInfo.Text = Me.StateWICInformationTwoWayLink
                    Else
                        Me.grpWICInfo.Text = Me.StateWICInformationOneWayLink
                    End If
                    pp = Nothing
                Else
                    ' Without a mother id, both labels show the not-applicable text and the link
                    ' button is disabled.
                    Me.chkMotherOnWic.Checked = False
                    Me.lblMotherStateWicIdValue.Text = Me.NotApplicableText
                    Me.lblMotherNameValue.Text = Me.NotApplicableText
                    Me.btnLinkedParticipant.Enabled = False
                    Me.grpWICInfo.Text = Me.StateWICInformationWithNoLink
                End If

                ' Each radio is set independently from the single-letter code. Any code other than
                ' "Y", "N" or "U", including an empty one, leaves all three unchecked.
                If mParticipant.Child.HasEverBreastfed = "Y" Then
                    Me.radEverBreastFedYes.Checked = True
                Else
                    Me.radEverBreastFedYes.Checked = False
                End If

                If mParticipant.Child.HasEverBreastfed = "N" Then
                    Me.radEverBreastFedNo.Checked = True
                Else
                    Me.radEverBreastFedNo.Checked = False
                End If

                If mParticipant.Child.HasEverBreastfed = "U" Then
                    Me.radEverBreastFedUnknown.Checked = True
                Else
                    Me.radEverBreastFedUnknown.Checked = False
                End If

                If mParticipant.Child.IsCurrentlyBreastfed = True Then
                    Me.chkBreastfeedingNow.Checked = True
                Else
                    Me.chkBreastfeedingNow.Checked = False
                End If

                ' Only a non-blank code is applied, and it is trimmed first. Because the handler
                ' was reattached above, this assignment raises
                ' cboBreastfeedamount_SelectedIndexChanged.
                If mParticipant.Child.AmountBreastfeedingCode.Trim <> String.Empty Then
                    Me.cboBreastfeedamount.SelectedValue = mParticipant.Child.AmountBreastfeedingCode.Trim
                End If

                ' End and start dates are set only when present; otherwise they keep the DBNull
                ' assigned earlier in the method. The other three dates below assign DBNull
                ' explicitly in their Else branches.
                If Format(mParticipant.Child.BreastfeedingEndDate, "MM/dd/yyyy") <> CDate(Nothing) Then
                    Me.uccBreastfeedEndDate.Value = CDate(Format(mParticipant.Child.BreastfeedingEndDate, "MM/dd/yyyy"))
                End If
                If Format(mParticipant.Child.BfVerifiedDate, "MM/dd/yyyy") <> CDate(Nothing) Then
                    Me.uccDateBreastfeedingVerified.Value = CDate(Format(mParticipant.Child.BfVerifiedDate, "MM/dd/yyyy"))
                Else
                    Me.uccDateBreastfeedingVerified.Value = DBNull.Value
                End If
                If Format(mParticipant.Child.BreastfeedingBeganDate, "MM/dd/yyyy") <> CDate(Nothing) Then
                    Me.uccBreastfeedStartDate.Value = CDate(Format(mParticipant.Child.BreastfeedingBeganDate, "MM/dd/yyyy"))
                End If

                If Format(mParticipant.Child.SolidsIntroducedDate, "MM/dd/yyyy") <> CDate(Nothing) Then
                    Me.uccDateSolidsWereIntroduced.Value = CDate(Format(mParticipant.Child.SolidsIntroducedDate, "MM/dd/yyyy"))
                Else
                    Me.uccDateSolidsWereIntroduced.Value = DBNull.Value
                End If

                If Format(mParticipant.Child.SupplementalFeedingBeganDate, "MM/dd/yyyy") <> CDate(Nothing) Then
                    Me.uccDateSupplementalFeedingBegan.Value = CDate(Format(mParticipant.Child.SupplementalFeedingBeganDate, "MM/dd/yyyy"))
                Else
                    Me.uccDateSupplementalFeedingBegan.Value = DBNull.Value
                End If

                ' Stopped reasons are shown only for a child who was breastfed but is not
                ' breastfed now.
                If mParticipant.Child.HasEverBreastfed = "Y" And mParticipant.Child.IsCurrentlyBreastfed = False Then
                    Dim i, j As Integer
                    ' For each stored reason, the inner loop selects the first list item whose
                    ' ExternalID equals the reason code, then exits the inner loop. The outer loop
                    ' then carries on with the next stored reason.
                    For i = 0 To mParticipant.ChildBfStoppedReasons.Count - 1
                        For j = 0 To Me.lstBreastfeedReasonsStopped.Items.Count - 1
                            If mParticipant.ChildBfStoppedReasons.Item(i).StoppedBreastfeedingReasonCode = _
                                Me.lstBreastfeedReasonsStopped.Items(j).ExternalID Then

                                Me.lstBreastfeedReasonsStopped.SetSelected(j, True)
                                Exit For
                            End If
                        Next

                        Me.lstBreastfeedReasonsStopped.SelectedValue = CType(mParticipant.ChildBfStoppedReasons(i).StoppedBreastfeedingReasonCode, String)
                    Next
                End If
            End If
        End If

        ' Matched on the displayed text. Exclusive breastfeeding locks the food package 3 box and
        ' the supplemental feeding date; any other amount makes the box editable.
        If Me.cboBreastfeedamount.Enabled = True Then
            If Me.cboBreastfeedamount.Text = Me.ExclusivelyBreastfeeding Then
                Me.chkRequiresFoodPkg3Child.Enabled = False
                Me.uccDateSupplementalFeedingBegan.Enabled = False
            Else
                Me.chkRequiresFoodPkg3Child.Enabled = True
            End If
        End If


        ' The box is checked whenever a food package 3 verified date exists, whatever enabled
        ' state was chosen just above. The date field is editable only when the box is both
        ' checked and enabled.
        Me.chkRequiresFoodPkg3Child.Checked = (mParticipant.Member.FoodPackage3VerifiedDate <> CDate(Nothing))
        If Me.chkRequiresFoodPkg3Child.Checked Then
            Me.uccFoodPkg3VerifiedChild.Value = mParticipant.Member.FoodPackage3VerifiedDate
        Else
            Me.uccFoodPkg3VerifiedChild.Value = ""
        End If
        Me.uccFoodPkg3VerifiedChild.Enabled = (Me.chkRequiresFoodPkg3Child.Checked AndAlso Me.chkRequiresFoodPkg3Child.Enabled)

        ' In the certification guided script the rule depends on the child's age today. Under one
        ' year, for example at 10 months, only "breastfeeding now" is offered. At one year or
        ' older, for example at 15 months, "beyond one year" is offered, and "breastfeeding now"
        ' stays editable only if it is already checked.
        If Me.Mode = ModeEnum.CertGuidedScript Then
            If Me.radEverBreastFedYes.Checked = True Then
                If mParticipant.Member.DateOfBirth.AddYears(1) > Date.Now Then
                    Me.chkBreastfeedingNow.Enabled = True
                    Me.chkBFBeyondOneYear.Enabled = False
                Else
                    Me.chkBreastfeedingNow.Enabled = Me.chkBreastfeedingNow.Checked
                    Me.chkBFBeyondOneYear.Enabled = True
                End If
            Else
                Me.chkBreastfeedingNow.Enabled = False
                Me.chkBFBeyondOneYear.Enabled = False
            End If

        ElseIf Me.radEverBreastFedYes.Checked = True Then

            ' Outside the guided script the age is checked at the certification effective date and
            ' today. Under one at the effective date and under 13 months now: only "breastfeeding
            ' now" is editable. Under one at the effective date but 13 months or older now, for
            ' example 11 months then and 14 months now: "beyond one year" opens, and
            ' "breastfeeding now" stays editable only if checked. One year or older at the
            ' effective date: only "beyond one year" is editable. Without a certification, none of
            ' these branches runs.
            If Not IsNothing(mParticipant.Certification) _
                AndAlso Not IsNothing(mParticipant.Certification.EffectiveDate) _
                AndAlso mParticipant.Member.DateOfBirth.AddYears(1) > mParticipant.Certification.EffectiveDate _
                AndAlso mParticipant.Member.DateOfBirth.AddMonths(13) > Date.Now Then
                ' Unlike the earlier rules, these checks treat query mode like view-participant
                ' mode when inside the participant folder.
                Me.chkBreastfeedingNow.Enabled = CBool(Not ((WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ViewParticipant Or WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Query) AndAlso Mode = ModeEnum.ParticipantFolder))
                Me.chkBFBeyondOneYear.Enabled = False
            ElseIf Not IsNothing(mParticipant.Certification) _
                AndAlso Not IsNothing(mParticipant.Certification.EffectiveDate) _
                AndAlso mParticipant.Member.DateOfBirth.AddYears(1) > mParticipant.Certification.EffectiveDate _
                AndAlso mParticipant.Member.DateOfBirth.AddMonths(13) <= Date.Now Then
                Me.chkBreastfeedingNow.Enabled = CBool(Me.chkBreastfeedingNow.Checked = True AndAlso Not ((WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ViewParticipant Or WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Query) AndAlso Mode = ModeEnum.ParticipantFolder))
                Me.chkBFBeyondOneYear.Enabled = CBool(Not ((WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ViewParticipant Or WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Query) AndAlso Mode = ModeEnum.ParticipantFolder))
            ElseIf Not IsNothing(mParticipant.Certification) _
                AndAlso Not IsNothing(mParticipant.Certification.EffectiveDate) _
                AndAlso mParticipant.Member.DateOfBirth.AddYears(1) <= mParticipant.Certification.EffectiveDate Then
                Me.chkBreastfeedingNow.Enabled = False
                Me.chkBFBeyondOneYear.Enabled = CBool(Not ((WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ViewParticipant Or WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Query) AndAlso Mode = ModeEnum.ParticipantFolder))
            End If
        Else
            Me.chkBreastfeedingNow.Enabled = False
            Me.chkBFBeyondOneYear.Enabled = False
        End If

        ' Recomputed from the final checkbox and radio states, replacing the enabled values set
        ' earlier. Reasons and end date are editable only after a "Yes" answer, when neither
        ' "breastfeeding now" nor "beyond one year" is checked.
        Me.lstBreastfeedReasonsStopped.Enabled = CBool(Me.chkBFBeyondOneYear.Checked = False And Me.chkBreastfeedingNow.Checked = False And Me.radEverBreastFedYes.Checked = True) AndAlso Not (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ViewParticipant AndAlso Mode = ModeEnum.ParticipantFolder)
        Me.uccBreastfeedEndDate.Enabled = CBool(Me.radEverBreastFedYes.Checked = True And Me.chkBFBeyondOneYear.Checked = False And Me.chkBreastfeedingNow.Checked = False) AndAlso Not (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ViewParticipant AndAlso Mode = ModeEnum.ParticipantFolder)

        bfReasonsDL = Nothing

        ' These calls run only after all breastfeeding and birth fields above have been set. The
        ' three TV/video calls run in the order load, setup, then enable/disable.
        GetMotherGestationalInfo()

        LoadTvVideoViewing()
        SetupTvVideoViewing()
        EnableDisableTVVideoViewing()

        ' View and query modes override every enabled state chosen above. The reasons list stays
        ' enabled but is painted in the disabled colours.
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ViewParticipant Or WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Query Then
            Me.cboBreastfeedamount.Enabled = False
            Me.uccBreastfeedEndDate.Enabled = False
            Me.uccDateSupplementalFeedingBegan.Enabled = False
            Me.uccDateSolidsWereIntroduced.Enabled = False
            Me.lstBreastfeedReasonsStopped.Enabled = True
            Me.lstBreastfeedReasonsStopped.BackColor = mDisabledBackColor
            Me.lstBreastfeedReasonsStopped.ForeColor = mDisabledForeColor

            'Move the selected items in the listbox to the private variable
            If lstBreastfeedReasonsStopped.SelectedIndices.Count > 0 Then
                ' The selection indices loaded above are appended to mBFReasonsStopped while the
                ' list handler is still detached.
                For Each i As Integer In Me.lstBreastfeedReasonsStopped.SelectedIndices
                    mBFReasonsStopped.Add(i)
                Next
            End If
        End If

        ' Reattached last, so only selection changes made after initialization reach the handler.
        AddHandler lstBreastfeedReasonsStopped.SelectedIndexChanged, AddressOf lstBreastfeedReasonsStopped_SelectedIndexChanged

    End Sub
#End Region

#End Region
End Class
