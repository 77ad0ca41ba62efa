' Decides which health-information controls on this participant control are enabled, rebuilds
' pregnant food prescriptions when key pregnancy answers change, and checks whether a linked
' mother's breastfeeding certification must end. Most enable rules depend on the same inputs in a
' fixed order: application mode, the control's Mode, whether a certification or mid-certification
' assessment is in process, and whether mParticipant.Certification is valid. They all read the
' shared mParticipant. LoadServiceSite writes mServiceSite, IsRequired reads mRequiredFields, and
' CheckMothersEligibility sets mTerminateMother for code elsewhere in the class to act on. Most
' methods send exceptions to the parent form's HandleException, so the parent form must be a
' DRALENIA.BPDS.Windows.Forms.Form.
#Region "Option and Imports Statements"

Option Explicit On
Option Strict On

Imports WIC.Participant
Imports WIC.Utilities
Imports WIC.LocalCache
Imports Infragistics.Win.UltraWinGrid
Imports WIC.Windows.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Windows.Charting
Imports WIC.Security
Imports WIC.FoodInstruments
Imports WIC.DirectDistribution

#End Region

Partial Public Class ctlHealthInformation
    Inherits ctlParticipantControlBase

#Region " Events "

#End Region

#Region "Methods"

    ''' <summary>
    ''' Sets the value shown in the TV/video viewing combo, but only for participants in the Child
    ''' WIC status who are at least 2. It does not touch the combo's Enabled state;
    ''' EnableDisableTVVideoViewing does that.
    ''' </summary>
    Private Sub SetupTvVideoViewing()
        ' Any failure here is reported through the parent form and leaves the combo as it was.
        ' This includes a non-numeric age from the parse below or a missing Member.
        Try
            ' Only enable "limit childrens TV/video viewing" for children 2 years and older.
            Dim age As Integer = CInt((Split(WIC.Common.Utilities.GetAge(mParticipant.Member.DateOfBirth, Date.Today), ","c)).GetValue(0))
            ' Age is the integer before the first comma of the string GetAge returns. For example,
            ' "3,2" gives 3. Both conditions are needed, so a 3-year-old outside the Child status
            ' gets no value.
            If age >= 2 AndAlso mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Child Then
                ' If the value of this participant is already set, then set it.
                If Not mParticipant.Child Is Nothing Then
                    ' A stored child record supplies the saved code. Without one, the combo keeps
                    ' whatever it already held.
                    ucboTVVideoViewing.Value = mParticipant.Child.TvVideoViewingCode
                End If
                ' If the participant is in-process certification, then clear the value of the ucboTVVideoViewing to blank.
                If Not mParticipant.Certification Is Nothing Then
                    ' A certification counts as in process when it has a StartDate but its
                    ' EffectiveDate is still Date.MinValue. Only in that state is a missing child
                    ' record allowed to blank the combo.
                    If mParticipant.Certification.StartDate > Date.MinValue AndAlso mParticipant.Certification.EffectiveDate = Date.MinValue Then
                        If mParticipant.Child Is Nothing Then
                            ucboTVVideoViewing.Value = Nothing
                        Else
                            ucboTVVideoViewing.Value = mParticipant.Child.TvVideoViewingCode
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' The cast requires the parent form to be a DRALENIA.BPDS form. The form's own Text is
            ' passed along as the caption.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Switches the pregnancy, postpartum and child household-smoking combos on or off together.
    ''' This keeps all three in the same state whichever one is visible.
    ''' </summary>
    Private Sub EnableDisableHouseholdSmoking()
        If CheckIfHouseholdSmokingMustBeEnabled() Then
            Me.ucboHouseholdSmokingPregnancy.Enabled = True
            'Render household smoking ucboHouseholdSmokingPostpartum and Child Windows controls enabled to True value
            Me.ucboHouseholdSmokingPostpartum.Enabled = True
            Me.ucboHouseholdSmokingChild.Enabled = True
        Else
            Me.ucboHouseholdSmokingPregnancy.Enabled = False
            'rennder household smoking ucboHouseholdSmokingPostpartum and child controls disabled to False value
            Me.ucboHouseholdSmokingPostpartum.Enabled = False
            Me.ucboHouseholdSmokingChild.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns whether household smoking may be edited. The checks run in order and the first match
    ''' wins, so their sequence is part of the rule.
    ''' </summary>
    Private Function CheckIfHouseholdSmokingMustBeEnabled() As Boolean
        ' Headquarter and StateAgency modes block editing before anything else. Even the guided
        ' certification script cannot enable it there.
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.HeadQuarter OrElse WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.StateAgency Then
            Return False
        End If

        ' Render household smoking windows control enabled to True value if mode is CertGuidedScript
        If Me.Mode = ModeEnum.CertGuidedScript Then
            ' The guided certification script always allows editing. Because this check comes
            ' before the in-process check, an in-process certification does not block it.
            Return True
        End If

        ' Outside the guided script, an open certification or mid-certification assessment keeps
        ' the field locked.
        If mParticipant.IsCertificationInProcess OrElse mParticipant.IsMidCertificationAssessmentInProcess Then
            Return False
        End If

        ' Render household smoking windows control enabled true if the certification is Valid else enabled to False
        If Not mParticipant.Certification Is Nothing Then
            ' Otherwise editing follows the current certification's IsValid result.
            If mParticipant.Certification.IsValid() Then
                Return True
            Else
                Return False
            End If
        Else
            Return False        ' There is no certification for the participant
        End If

    End Function

    ''' <summary>
    ''' Applies the same ordered rules as household smoking, with one extra step. An age and
    ''' Child-status gate is placed before the guided-script check, so the script cannot enable the
    ''' field for a participant under 2.
    ''' </summary>
    Private Function CheckIfTVVideoViewingMustBeEnabled() As Boolean
        ' Uses Or rather than OrElse, so both mode comparisons are evaluated. The result is the
        ' same as the short-circuit form.
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.HeadQuarter Or WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.StateAgency Then
            Return False
        End If
        ' Determine the children's age.
        Dim age As Integer = CInt((Split(WIC.Common.Utilities.GetAge(mParticipant.Member.DateOfBirth, Date.Today), ","c)).GetValue(0))
        ' Only enable "limit childrens TV/video viewing" for children 2 years and older.
        If Not (age >= 2 And mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Child) Then
            Return False
        End If
        ' Render the tvvideo viewing window enabled to True if mode is CertGuidedScript
        If Me.Mode = ModeEnum.CertGuidedScript Then
            Return True
        End If
        ' Both in-process flags are read even when the first is already True.
        If mParticipant.IsCertificationInProcess Or mParticipant.IsMidCertificationAssessmentInProcess Then
            Return False
        End If
        ' Render the tv-video viewing window enabled to True if the certification is valid or else to false
        If Not mParticipant.Certification Is Nothing Then
            ' A missing certification lands in the Else branch below, so a participant without one
            ' can never edit the field outside the guided script.
            If mParticipant.Certification.IsValid Then
                Return True
            Else
                Return False
            End If
        Else
            Return False        ' There is no certification for the participant
        End If

    End Function

    ''' <summary>
    ''' Applies CheckIfTVVideoViewingMustBeEnabled to the combo's Enabled state. The combo's value
    ''' is set separately by SetupTvVideoViewing.
    ''' </summary>
    Private Sub EnableDisableTVVideoViewing()
        If CheckIfTVVideoViewingMustBeEnabled() Then
            Me.ucboTVVideoViewing.Enabled = True
        Else
            Me.ucboTVVideoViewing.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the expecting-multiple-births checkbox state directly. It uses the same ordered rules
    ''' as household smoking: blocked modes first, then the guided script, then in-process
    ''' certifications, then certification validity.
    ''' </summary>
    Private Sub EnableDisableExpectingMultipleBirths()
        ' The "Expecting multiple births" checkbox must be disabled for Viewer, HQ and LA at all times
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.HeadQuarter Or WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.StateAgency Then
            chkExpectingMultipleBirths.Enabled = False
            Exit Sub
        End If
        ' Render expecting Multiple birth fields enabled for True value if mode is CertGuidedScript 
        If Mode = ModeEnum.CertGuidedScript Then
            chkExpectingMultipleBirths.Enabled = True
            Exit Sub
        End If
        ' For all modes
        If mParticipant.IsCertificationInProcess Or mParticipant.IsMidCertificationAssessmentInProcess Then
            chkExpectingMultipleBirths.Enabled = False
        ElseIf Not mParticipant.Certification Is Nothing Then
            If mParticipant.Certification.IsValid Then
                chkExpectingMultipleBirths.Enabled = True
            Else
                chkExpectingMultipleBirths.Enabled = False
            End If
        Else
            chkExpectingMultipleBirths.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' True only when a termination date is recorded and today falls between that date and the
    ''' certification's EndDate, inclusive. For example, termination two days ago with an end date
    ''' next month gives True. The same termination with an end date already past gives False.
    ''' </summary>
    Private Function IsParticipantTerminated() As Boolean
        Dim terminated As Boolean = False

        If Not mParticipant.Certification Is Nothing Then
            ' Date.MinValue marks a termination date that has not been set.
            If mParticipant.Certification.TerminationDate <> Date.MinValue Then
                If mParticipant.Certification.TerminationDate <= Date.Today AndAlso Date.Today <= mParticipant.Certification.EndDate Then
                    terminated = True

                End If
            End If
        End If

        Return terminated
    End Function


    ''' <summary>
    ''' One shared layout handler for the TV/video combo and the three household-smoking combos, so
    ''' they all drop down with the same look.
    ''' </summary>
    Private Sub InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles ucboTVVideoViewing.InitializeLayout, ucboHouseholdSmokingPregnancy.InitializeLayout, ucboHouseholdSmokingPostpartum.InitializeLayout, ucboHouseholdSmokingChild.InitializeLayout

        Dim cbo As UltraCombo = Nothing
        Dim objOverride As UltraGridOverride = Nothing

        Try
            ' The sender is always one of the four UltraCombo controls named in the Handles
            ' clause, so the cast matches.
            cbo = CType(sender, UltraCombo)
            With cbo.DisplayLayout
                ' ResizeAllColumns fits the columns to the dropdown width, so no horizontal
                ' scrolling is needed.
                .AutoFitStyle = AutoFitStyle.ResizeAllColumns
                .CaptionVisible = Infragistics.Win.DefaultableBoolean.False
                .BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            End With

            ' Only band 0 is configured. The band must have a column named "Description", or this
            ' lookup throws.
            With e.Layout.Bands(0)
                ' Makes sure the Description column is visible. Other columns keep whatever Hidden
                ' setting the data binding gave them.
                .Columns("Description").Hidden = False
                .ColHeadersVisible = False
                .GroupHeadersVisible = False
                objOverride = .Override
            End With

            With objOverride
                .BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
                .BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.Solid
                .BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
                ' Minimum and default row height are both 15, which keeps the rows a uniform
                ' compact height.
                .MinRowHeight = 15
                .DefaultRowHeight = 15
            End With

        Catch ex As Exception

            ' The exception goes back to the caller instead of to the parent form handler the
            ' other methods use.
            Throw ex
        Finally
            ' Clears the local references in every case. This does not change the combo or its
            ' layout.
            If Not objOverride Is Nothing Then
                objOverride = Nothing
            End If
            If Not cbo Is Nothing Then
                cbo = Nothing
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the participant's own clinic in the local service-site reference data and stores it
    ''' in mServiceSite. If no site matches, mServiceSite keeps its previous value.
    ''' </summary>
    Private Sub LoadServiceSite()
        Dim agencyServiceSites As New ServiceSites()
        Dim ss As New ServiceSite
        Try

            Dim referenceData As New LocalReferenceData
            Dim tServiceSites As New ServiceSites
            ' Loads every service site from the local cache into tServiceSites, using the site
            ' column mappings.
            referenceData.GetData(LocalReferenceData.TableEnum.ServiceSite, _
                Utilities.Mapping.ServiceSiteMapping.GetMappings(), tServiceSites, Nothing, False)
            Dim siteFilters As New Filters
            ' Keeps only the sites that belong to the member's agency.
            siteFilters.Add(New Filter("AgencyId", OperatorType.And, mParticipant.Member.AgencyId), ComparerType.Equals)
            agencyServiceSites = CType(tServiceSites.Search(siteFilters), ServiceSites)
            ' Sorting by name only affects which entry comes first if several sites share the
            ' clinic id. The code takes results(0).
            agencyServiceSites.Sort("Name", SortDirection.Ascending)
            referenceData = Nothing
            siteFilters = Nothing

            If agencyServiceSites.Count > 0 Then
                siteFilters = New Filters()
                ' Looks for the site whose ServiceSiteId equals the member's ClinicId. The search
                ' runs only if the agency has at least one site.
                siteFilters.Add(New Filter("ServiceSiteId", OperatorType.And, mParticipant.Member.ClinicId), ComparerType.Equals)
                Dim results As ServiceSites = CType(agencyServiceSites.Search(siteFilters), ServiceSites)
                If results.Count > 0 Then
                    mServiceSite = results(0)
                End If
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            agencyServiceSites = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns whether a feature is required for a WIC category and certification type. Matching
    ''' rows come from mRequiredFields, so that collection must be loaded before this is called.
    ''' </summary>
    Private Function IsRequired(ByVal feature As String, ByVal WicStatus As String, ByVal IsVocCertification As Boolean) As Boolean

        Try
            Dim genericFilter As New Filters
            genericFilter.Add(New Filter("WicCategory", OperatorType.And, WicStatus), ComparerType.Equals)
            genericFilter.Add(New Filter("feature", OperatorType.And, feature), ComparerType.Equals)
            ' VOC certifications match rows with CertificationType "V". All others match "C".
            If IsVocCertification Then
                genericFilter.Add(New Filter("CertificationType", OperatorType.And, "V"), ComparerType.Equals)
            Else
                genericFilter.Add(New Filter("CertificationType", OperatorType.And, "C"), ComparerType.Equals)
            End If
            Dim lRequiredFields As RequiredFields
            lRequiredFields = CType(mRequiredFields.Search(genericFilter), RequiredFields)

            ' Only the first matching row counts. If there is no match, or an exception is handled
            ' below, execution falls to End Function and the default False is returned.
            If Not lRequiredFields Is Nothing AndAlso lRequiredFields.Count > 0 Then

                ' The comparison ignores case, so "y" and "Y" both mean required.
                If lRequiredFields.Item(0).Required.ToUpper = "Y" Then
                    Return True
                Else
                    Return False

                End If

            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)


        End Try


    End Function


#End Region

    ''' <summary>
    ''' When a pregnant participant's breastfeeding amount or expecting-multiples flag changes,
    ''' saves the risk factors and may rebuild her current and future food prescriptions. Because p
    ''' is ByRef, the caller receives the participant object returned by the save.
    ''' </summary>
    Public Sub ModifyPrescriptionIfPregnantAndBFAmountChanged(ByRef p As WIC.Participant.Participant, ByVal originalBfCode As String, _
                                                        ByVal originalPregMult As Boolean)

        ' select case of original bf and new bf, if no cross '/ and original expecting mult is equal to current expecting multiple then
        ' new pregnant rx needed=  not (original bf is F&M and updated pregnant bf is other) and (original expecting mult equal updated expecting mult)

        Dim updatedBFCode As String = p.Pregnancy.BFAmtDuringPreg
        ' The new values are read from p before the save replaces p.
        Dim updatedExpectingMultiple As Boolean = p.Pregnancy.IsExpectingMultipleBirths

        ' Returns early when nothing relevant changed. An empty original code counts as unchanged.
        ' So a first-time breastfeeding answer alone does nothing, but combined with a changed
        ' multiples flag it continues.
        If String.IsNullOrEmpty(originalBfCode) OrElse originalBfCode = updatedBFCode Then
            If originalPregMult = updatedExpectingMultiple Then
                Return
            End If
        End If

        ' save risk factor immediately when BF amount changed, otherwise, BF amount on prescription is wrong
        p = ServiceAgents.Instance.ParticipantServicesAgent.SaveRiskFactors(p)

        ' The prescription rebuild needs either Add or Update permission on Food_Prescription.
        ' Without it, only the risk-factor save above has happened.
        If [Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.Food_Prescription) OrElse [Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.Food_Prescription) Then

            ' Okay message is going to look like created a new prescription from old pregnant bf amount, and new pregnany bf amount or original expecting multiple birth and new expecting multiple birth.
            Dim message As String

            ' Codes "1" and "2" form one group. Only a move into or out of that group counts as a
            ' breastfeeding change, so "1" to "2" produces no message.
            Dim originalBfMorF As Boolean = ((originalBfCode = "1") Or (originalBfCode = "2"))
            Dim updatedBFMorF As Boolean = ((p.Pregnancy.BFAmtDuringPreg = "1") Or (p.Pregnancy.BFAmtDuringPreg = "2"))

            message = "A new default food prescription was created for this participant because of the change"

            ' Select Case True takes the first case that holds, so the combined message needs both
            ' changes. For example, "1" to "3" with the multiples flag unchanged gives the
            ' breastfeeding-amount message.
            Select Case True
                Case originalBfMorF <> updatedBFMorF And originalPregMult <> updatedExpectingMultiple
                    message = message & " in either the breastfeeding amount or expecting multiples indicator."
                Case originalBfMorF <> updatedBFMorF
                    message = message & " in the pregnant woman’s breastfeeding amount."
                Case originalPregMult <> updatedExpectingMultiple
                    message = message & " of the expecting multiples indicator."
                ' With no qualifying change the message is cleared, and the empty message is what
                ' skips the rebuild below.
                Case Else
                    message = ""
            End Select

            If message <> "" Then

                ' Without current or future prescriptions there is nothing to replace, and no new
                ' default prescription is offered.
                If p.HasCurrentorFuturePrescriptions Then

                    ' Now, delete current and future prescriptions and replace with new pregnant prescription.
                    ' Get prescriptions for this participant starting with the prescription start
                    ' month of the new certification.
                    For Each prescription As WIC.FoodInstruments.FoodPrescription In p.FoodPrescriptions
                        ' Only delete the current and future prescriptions.
                        If prescription.PrescriptionDate >= Today Then
                            ' Deletion is done through the service for each prescription dated
                            ' today or later. The local collection is not changed while it is
                            ' being enumerated.
                            ServiceAgents.Instance.FoodInstrumentServiceAgent.DeleteFoodPrescription(prescription.StateWicId, prescription.PrescriptionDate)
                        End If
                    Next
                    ' Update the prescription list for the participant.
                    p.FoodPrescriptions = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodPrescriptions(p.StateWicId, p.Certification.StartDate, p.Member.DateOfBirth)

                    ' Now, create a default food prescription.
                    Try
                        ' The deletions above are already done before this dialog opens. Canceling
                        ' it leaves those months without a replacement prescription, and no
                        ' message is shown.
                        Dim frmDefault As New Windows.FoodInstruments.DefaultPrescripton(p, Today, Text, False, True)
                        If Not frmDefault.DialogCanceled Then
                            frmDefault.AddToParticipantAndSave()
                            MsgBox(message, MsgBoxStyle.Information, Text)
                        End If
                    Catch ex As Exception
                        CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
                    End Try

                End If

            End If
        End If
    End Sub


    ''' <summary>
    ''' Sets the Enabled state of the health-information inputs from one flag. Two controls follow
    ''' different rules: the infants-born button and the currently-breastfeeding pregnancy
    ''' checkboxes.
    ''' </summary>
    Public Overrides Sub EnableControls(ByVal enable As Boolean)

        ' A failure partway through leaves the controls before it updated and the rest unchanged,
        ' and the error goes to the parent form.
        Try
            ' Header
            ' Always enable
            btnInfantsBornFromThisPregnancy.Enabled = True

            ' Participant Info
            uccMotherBirthDate.Enabled = enable
            ' The participant-info inputs follow the flag directly.
            chkMotherOnWic.Enabled = enable
            radEverBreastFedNo.Enabled = enable
            radEverBreastFedYes.Enabled = enable
            radEverBreastFedUnknown.Enabled = enable
            lstBreastfeedReasonsStopped.Enabled = enable

            uccBreastfeedEndDate.Enabled = enable
            uccBreastfeedStartDate.Enabled = enable
            uccDateBreastfeedingVerified.Enabled = enable
            uccDateSolidsWereIntroduced.Enabled = enable
            uccDateSupplementalFeedingBegan.Enabled = enable
            btnLinkedParticipant.Enabled = enable


            ' Pregnancy Section
            chkExpectingMultipleBirths.Enabled = enable
            chkPlanedCSection.Enabled = enable
            chkHasNotYetReceivedPrenatalCare.Enabled = enable
            chkHypertensionP.Enabled = enable
            ' Only disable, but still allow UI to decide if should be enabled for the two controls
            ' When LA or HQ is the starting user
            If enable = False Then
                ' When disabling, the two currently-breastfeeding checkboxes are left to
                ' EnablePregnantCurrentlyBFControls instead of being forced off.
                EnablePregnantCurrentlyBFControls()
            Else
                chkCurrentlyBFInfantPregnancy.Enabled = enable

                chkCurrentlyBFChildPregnancy.Enabled = enable

            End If

            ' The remaining pregnancy and history inputs follow the flag directly.
            chkDiabetesMellitusP.Enabled = enable
            chkGestationalDiabetesP.Enabled = enable
            umePrePregnancyWeight.Enabled = enable
            umePrePregnancyHeight.Enabled = enable
            umeDatePrenatalCareBegan.Enabled = enable
            umeNumberOfPregnancies.Enabled = enable
            umeNumberOfLiveBirths.Enabled = enable
            umeNumberOfWicPregnancies.Enabled = enable
            umeNumOfPrevPreg20OrMoreWeeks.Enabled = enable
            umeLastPregnancyEnded.Enabled = enable
            cboMultivitaminPriorToPreg.Enabled = enable
            cboMultivitaminDuringPreg.Enabled = enable
            umeCigsPerDay3MonthsPPreg.Enabled = enable
            umeCigarettesPerDayCurrent.Enabled = enable
            cboSmokingChange.Enabled = enable
            umeAlcDrinksPerWeek3Months.Enabled = enable
            umeAlcDrinksPerWeekCurrent.Enabled = enable

            chkLowBirthWeight.Enabled = enable
            chkPrematureBirth.Enabled = enable
            chkFetalOrNeonatalLoss.Enabled = enable
            chkHistoryOfGestationalDiabetesP.Enabled = enable
            chkHistoryOfPreeclampsiaP.Enabled = enable
            umeWeightGained.Enabled = enable
            umeWeightAtDelivery.Enabled = enable
            chkCSectionDelivery.Enabled = enable

            ' The postpartum inputs also follow the flag directly.
            umeDatePrenatalCareBeganPP.Enabled = enable
            uccActualDeliveryDate.Enabled = enable
            uccHospitalDischargeDate.Enabled = enable
            cboBirthingFacility.Enabled = enable
            chkDiabetesMellitusPP.Enabled = enable
            chkHypertensionPP.Enabled = enable
            chkOnWicDuringPregnancy.Enabled = enable
            chkDidNotRecPrenatalCarePP.Enabled = enable
            umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Enabled = enable
            umeCurrentCigarettesPerDayPP.Enabled = enable
            cboSmokingChangePP.Enabled = enable
            umeAlcDrinksPerWeek3MonthsPP.Enabled = enable
            umeAlcDrinksPerWeekCurrentPP.Enabled = enable

            chkLowBirthWeightPP.Enabled = enable
            chkPrematureBirthPP.Enabled = enable
            chkFetalOrNeonatalLossPP.Enabled = enable
            chkMultiFetalGestationPP.Enabled = enable
            chkHistoryOfGestationalDiabetesPP.Enabled = enable
            chkHistoryOfPreeclampsiaPP.Enabled = enable

            ' The expected delivery date and LMP start date follow the flag too.
            uccExpectedDeliveryDate.Enabled = enable
            uccLMPStartDate.Enabled = enable

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        End Try

    End Sub

    ''' <summary>
    ''' Re-enables the infants-born button without changing any other control. This matches how
    ''' EnableControls always leaves that button enabled.
    ''' </summary>
    Public Sub AllowIBPbutton()
        btnInfantsBornFromThisPregnancy.Enabled = True
    End Sub


    ''' <summary>
    ''' Returns False only when the user declines ending the linked mother's breastfeeding
    ''' certification. In every other case it returns True, and it sets mTerminateMother when the
    ''' user agrees.
    ''' </summary>
    Private Function CheckMothersEligibility() As Boolean
        Dim result As Boolean = True
        If Not mParticipant.Child Is Nothing Then
            ' The check applies only to a child record with a non-empty MotherStateWicId.
            If Not mParticipant.Child.MotherStateWicId = "" Then

                Dim infants As New WIC.Participant.PostPartumInfants
                ' Gets every postpartum infant recorded for the mother. The current participant
                ' may be one of them.
                infants = ServiceAgents.Instance.ParticipantServicesAgent.GetPostpartumInfants(0, mParticipant.Child.MotherStateWicId, "")

                If Not infants Is Nothing AndAlso infants.Count > 0 Then
                    ' A participant is eligible for certification if she is: not fully breastfeeding AND (received within last 6
                    ' months PPW benefits or breastfeeding).

                    Dim failedEligibility As Boolean = False
                    ' Both this date and each birth date are moved to the first of their month.
                    ' Ages are therefore whole-month differences, and the day of the month does
                    ' not matter.
                    Dim currentMonth As Date = New Date(Year(Today), Month(Today), 1)
                    ' Check if the mother's linked infant is currently breastfeeding.
                    For Each infant As WIC.Participant.PostPartumInfant In infants

                        ' For the current participant, the live breastfeeding-now checkbox is used
                        ' instead of a stored flag. Unlike the other branches, this one does not
                        ' exit the loop.
                        If infant.StateWicId = mParticipant.StateWicId Then
                            'Mom is infant
                            Dim motherBirthDate As Date = New Date(Year(mParticipant.Member.DateOfBirth), Month(mParticipant.Member.DateOfBirth), 1)
                            Dim ageInMonths As Int16 = CType(WIC.Common.Utilities.MonthDiff(motherBirthDate, currentMonth), Int16)
                            ' An age under 7 months, as returned by MonthDiff, fails eligibility,
                            ' and so does breastfeeding.
                            If ageInMonths < 7 OrElse chkBreastfeedingNow.Checked = True Then
                                failedEligibility = True
                            End If

                        ElseIf infant.StateWicId <> "" Then
                            ' Get linked participants information.
                            Dim linkedParticipant As Member = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(infant.StateWicId)
                            ' A sibling with a certification that is not valid is skipped
                            ' entirely. A sibling with no certification at all is still checked.
                            Dim linkedParticipantCertification As WIC.Participant.Certification = ServiceAgents.Instance.ParticipantServicesAgent.GetCertification(linkedParticipant.CertificationId)
                            If linkedParticipantCertification Is Nothing OrElse linkedParticipantCertification.IsValid Then
                                Dim linkedParticipantBirthDate As Date = New Date(Year(linkedParticipant.DateOfBirth), Month(linkedParticipant.DateOfBirth), 1)
                                Dim linkedParticipantAgeInMonths As Int16 = CType(WIC.Common.Utilities.MonthDiff(linkedParticipantBirthDate, currentMonth), Int16)
                                ' Any sibling who is currently breastfed, or under 7 months old,
                                ' stops the loop.
                                If infant.IsCurrentlyBreastfed OrElse linkedParticipantAgeInMonths < 7 Then
                                    failedEligibility = True
                                    Exit For
                                End If

                            End If
                        Else
                            ' If there is no state wic id, the infant is pre-enrolled. Mother cannot be certified because her 
                            ' pre-enrolled infant may be over 6 months.
                            If infant.IsCurrentlyBreastfed Then
                                failedEligibility = True
                                Exit For
                            Else
                                ' A pre-enrolled infant has no member record, so its age comes
                                ' from the ActualDeliveryDate in its postpartum record.
                                Dim infantPostpartumInfo As Postpartum = ServiceAgents.Instance.ParticipantServicesAgent.GetPostpartum(infant.PostPartumId)
                                Dim infantBirthDate As New Date(Year(infantPostpartumInfo.ActualDeliveryDate), Month(infantPostpartumInfo.ActualDeliveryDate), 1)
                                Dim infantAgeInMonths As Int16 = CType(WIC.Common.Utilities.MonthDiff(infantBirthDate, currentMonth), Int16)

                                If infantAgeInMonths < 7 Then
                                    failedEligibility = True
                                    Exit For
                                End If
                            End If

                        End If

                    Next

                    ' The mother is only prompted when no infant failed.
                    If Not failedEligibility Then
                        Dim mothersInfo As Member = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(mParticipant.Child.MotherStateWicId)
                        ' A CertificationId of 0 means the mother has no certification to end, so
                        ' the result stays True.
                        If mothersInfo.CertificationId <> 0 Then
                            Dim mothersCertification As WIC.Participant.Certification = ServiceAgents.Instance.ParticipantServicesAgent.GetCertification(mothersInfo.CertificationId)
                            ' If the mother's certification is not valid, no need to check for eligibility.
                            If mothersCertification.IsValid AndAlso mothersCertification.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding Then

                                ' The prompt appears only for a valid BreastFeeding certification.
                                Dim answer As DialogResult = MessageBox.Show("Mother's breastfeeding certification will be terminated because her linked infant is over 6 months old and has stopped breastfeeding. Do you want to continue?", Me.ParentForm.Text, MessageBoxButtons.YesNo)
                                ' Yes only sets mTerminateMother. No ending happens here.
                                If answer = DialogResult.Yes Then
                                    ' Terminate the mother.
                                    mTerminateMother = True
                                Else
                                    ' Declining returns False.
                                    result = False
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        Return result

    End Function


End Class
