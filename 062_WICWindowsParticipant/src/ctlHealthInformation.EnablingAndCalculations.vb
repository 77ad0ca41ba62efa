' Decides which health-information inputs are enabled for the participant's WIC status,
' certification state and application mode. It also works out displayed values: BMI, age at
' conception, weeks and days of gestation, and a smoking-change code. DisableAllControls is the
' main switch: it blanket-disables the pregnancy or postpartum tab page through the two Disable
' helpers and then turns chosen inputs back on. The BMI routines read the shared mParticipant
' field and may replace it with a newly fetched participant when anthropometric contacts are
' missing. CalculateAgeAtConception calls CalculateBMI, so both labels follow the LMP date.
Imports WIC.Windows.Common.HaloSafe
Imports DRALENIA.BPDS.Windows
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Common.Enums
Imports Infragistics.Win.UltraWinGrid
Imports WIC.LocalCache
Imports WIC.Shared
Imports WIC.Security
Imports WIC.Security.Enums
Imports WIC.Charting
Imports WIC.Windows.Common
Imports WIC.Breastfeeding
Imports Infragistics.Win.UltraWinTabControl
Imports WIC.ServiceAgents
Imports Infragistics.Win.UltraWinEditors

Partial Public Class ctlHealthInformation
    Inherits WIC.Windows.Participant.ctlParticipantControlBase

#Region " Utility Functions"

    ''' <summary>
    ''' Turns on the postpartum inputs. When a date is locked, the LMP and expected delivery dates
    ''' come from the last entry of Pregnancies. Everything after the nested If block is enabled
    ''' whatever IsViewOnly says.
    ''' </summary>
    Private Sub EnablePostpartumInfoControls()
        If Not IsViewOnly Then
            If Not mParticipant.Certification Is Nothing Then
                ' The dates are copied and locked only while the loaded certification is the
                ' member's pending one.
                If mParticipant.Member.PendingCertificationId = mParticipant.Certification.CertificationId Then
                    If Not mParticipant.Pregnancy Is Nothing Then
                        ' New Date() is the default Date value, so this holds whenever a real LMP
                        ' start date has been set on the current pregnancy.
                        If mParticipant.Pregnancy.LmpStartDate > New Date() Then
                            Me.uccLMPStartDatePostpartum.Value = mParticipant.Pregnancies(mParticipant.Pregnancies.Count - 1).LmpStartDate
                            Me.uccExpectedDeliveryPostpartum.Value = mParticipant.Pregnancies(mParticipant.Pregnancies.Count - 1).ExpectedDeliveryDate
                            Me.uccLMPStartDatePostpartum.Enabled = False
                            Me.uccExpectedDeliveryPostpartum.Enabled = False
                        End If
                    End If
                End If
            End If
        End If

        uccActualDeliveryDate.Enabled = True
        uccHospitalDischargeDate.Enabled = True
        umeWeightGained.Enabled = True
        umeWeightAtDelivery.Enabled = True
        cboBirthingFacility.Enabled = True
        chkCSectionDelivery.Enabled = True
        chkOnWicDuringPregnancy.Enabled = True

        chkDidNotRecPrenatalCarePP.Enabled = True
        ' The prenatal-care start date is editable only when the stored postpartum record says
        ' care was received. With no postpartum record, its enabled state is left as it was.
        If Not mParticipant.Postpartum Is Nothing Then
            If mParticipant.Postpartum.HadNoPrenatalCare = True Then
                umeDatePrenatalCareBeganPP.Enabled = False
            Else
                umeDatePrenatalCareBeganPP.Enabled = True
            End If
        End If

        btnInfantsBornFromThisPregnancy.Enabled = True

        umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Enabled = True
        umeCurrentCigarettesPerDayPP.Enabled = True
        cboSmokingChangePP.Enabled = True

        umeAlcDrinksPerWeek3MonthsPP.Enabled = True
        umeAlcDrinksPerWeekCurrentPP.Enabled = True

        chkLowBirthWeightPP.Enabled = True
        chkPrematureBirthPP.Enabled = True
        chkFetalOrNeonatalLossPP.Enabled = True
        chkRequiresFoodPkg3.Enabled = True
        ' Each risk-factor checkbox below is enabled unless IsRiskFactorLocked reports its code as
        ' locked. The gestational-diabetes box is locked by either of two codes.
        If IsRiskFactorLocked("335", False) Then
            chkMultiFetalGestationPP.Enabled = False
        Else
            chkMultiFetalGestationPP.Enabled = True
        End If

        If IsRiskFactorLocked("343", True) Then
            chkDiabetesMellitusPP.Enabled = False
        Else
            chkDiabetesMellitusPP.Enabled = True
        End If

        If IsRiskFactorLocked("303", True) Then
            chkHistoryOfGestationalDiabetesPP.Enabled = False
        ElseIf IsRiskFactorLocked("302", True) Then
            chkHistoryOfGestationalDiabetesPP.Enabled = False
        Else
            chkHistoryOfGestationalDiabetesPP.Enabled = True
        End If

        If IsRiskFactorLocked("304", True) Then
            chkHistoryOfPreeclampsiaPP.Enabled = False
        Else
            chkHistoryOfPreeclampsiaPP.Enabled = True
        End If

    End Sub   'EnablePostpartumInfoControls

    ''' <summary>
    ''' Despite its name, this both disables and enables inputs, branching on mWicStatusCode. For
    ''' Pregnant, the postpartum page is disabled, and the pregnancy page too when view-only.
    ''' Warehouse or transfer mode, or a pending certification viewed read-only, disables the
    ''' pregnancy food-package and prenatal inputs; otherwise each follows its controlling checkbox.
    ''' </summary>
    Private Sub DisableAllControls()
        If mWicStatusCode = Enums.WicStatusCode.Pregnant Then ' SPIRIT - 152, 153
            DisablePostpartumInfoControls()

            If IsViewOnly Then
                DisablePregnancyInfoControls()
            End If

            If (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.WarehouseApplication OrElse WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.TransferApplication) OrElse (Not mParticipant.Certification Is Nothing AndAlso mParticipant.Certification.IsPending AndAlso IsViewOnly) Then ' SPIRIT - 152, 153
                chkRequiresFoodPkg3Pregnancy.Enabled = False
                uccFoodPkg3VerifiedPregnancy.Enabled = False
                chkHasNotYetReceivedPrenatalCare.Enabled = False
                umeDatePrenatalCareBegan.Enabled = False
                uccBFVerifiedDatePregnancy.Enabled = False
                cboBFAmtDuringPreg.Enabled = False
            Else ' SPIRIT - 154, 155, 156
                chkRequiresFoodPkg3Pregnancy.Enabled = True
                ' Dependent inputs mirror their checkboxes. For example, the verified date is
                ' editable only while the food-package box is checked, and the prenatal start date
                ' only while "not yet received" is unchecked.
                uccFoodPkg3VerifiedPregnancy.Enabled = chkRequiresFoodPkg3Pregnancy.Checked
                chkHasNotYetReceivedPrenatalCare.Enabled = True
                umeDatePrenatalCareBegan.Enabled = Not chkHasNotYetReceivedPrenatalCare.Checked
                uccBFVerifiedDatePregnancy.Enabled = chkCurrentlyBFInfantPregnancy.Checked Or chkCurrentlyBFChildPregnancy.Checked
                cboBFAmtDuringPreg.Enabled = chkCurrentlyBFInfantPregnancy.Checked

            End If

        ElseIf mWicStatusCode = Enums.WicStatusCode.BreastFeeding OrElse _
             mWicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then
            ' In view-only mode, both tab pages are blanket-disabled and only the infants button
            ' is turned back on. Food-package and delivery-date inputs are then re-enabled only
            ' for a valid certification whose mid-certification assessment is absent or valid.
            If IsViewOnly Then
                DisablePregnancyInfoControls()
                DisablePostpartumInfoControls()
                btnInfantsBornFromThisPregnancy.Enabled = True


                If (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.OnlineApplication) Then
                    If Not IsViewOnly AndAlso Not mParticipant.Certification Is Nothing Then
                        uccActualDeliveryDate.Enabled = True

                        chkRequiresFoodPkg3.Enabled = True
                        uccFoodPkg3Verified.Enabled = chkRequiresFoodPkg3.Checked
                    End If
                End If

                ' SPIRIT - 157, 158, 159, 160
                If (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.WarehouseApplication OrElse WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.TransferApplication) OrElse (Not mParticipant.Certification Is Nothing AndAlso mParticipant.Certification.IsPending AndAlso IsViewOnly) Then
                    chkRequiresFoodPkg3.Enabled = False
                    uccFoodPkg3Verified.Enabled = False
                    uccActualDeliveryDate.Enabled = False
                Else
                    If Not mParticipant.Certification Is Nothing AndAlso mParticipant.Certification.IsValid AndAlso _
                        (mParticipant.MidCertificationAssessment Is Nothing OrElse mParticipant.MidCertificationAssessment.IsValid) Then ' SPIRIT - 157, 158, 159, 160
                        chkRequiresFoodPkg3.Enabled = True
                        uccFoodPkg3Verified.Enabled = chkRequiresFoodPkg3.Checked

                        uccActualDeliveryDate.Enabled = True
                    End If
                End If

            Else
                ' In editable mode, only the pregnancy page is disabled, which leaves the
                ' postpartum page as EnablePostpartumInfoControls or earlier code set it.
                If mWicStatusCode = Enums.WicStatusCode.BreastFeeding OrElse _
                       mWicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then
                    If Not IsViewOnly Then
                        DisablePregnancyInfoControls()
                    End If
                End If
            End If ' SPIRIT - 157, 158, 159, 160

        ElseIf mWicStatusCode = Enums.WicStatusCode.Child OrElse _
            mWicStatusCode = Enums.WicStatusCode.Infant Then

            ' Infant and child food-package inputs start enabled in online editable mode.
            ' Warehouse or transfer mode, or a read-only pending certification, then turns them
            ' off.
            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.OnlineApplication Then
                If Not IsViewOnly Then
                    chkRequiresFoodPkg3Child.Enabled = True
                    uccFoodPkg3VerifiedChild.Enabled = chkRequiresFoodPkg3Child.Checked
                End If
            End If

            If (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.WarehouseApplication OrElse WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.TransferApplication) OrElse (Not mParticipant.Certification Is Nothing AndAlso mParticipant.Certification.IsPending AndAlso IsViewOnly) Then ' SPIRIT - 161
                chkRequiresFoodPkg3Child.Enabled = False
                uccFoodPkg3VerifiedChild.Enabled = False
            End If

            ' When the breastfeeding amount reads ExclusivelyBreastfeeding, the food-package
            ' checkbox is locked whatever the mode. The verified date stays editable only if the
            ' box is already checked.
            If cboBreastfeedamount.Text = ExclusivelyBreastfeeding Then
                chkRequiresFoodPkg3Child.Enabled = False
                uccFoodPkg3VerifiedChild.Enabled = chkRequiresFoodPkg3Child.Checked
            End If
        End If


        ' The hypertension and diabetes boxes for all three groups, and the pregnancy
        ' breastfeeding boxes, are reset to disabled here. This way only the status-specific case
        ' below can turn them back on.
        chkHypertensionP.Enabled = False
        chkHypertensionPP.Enabled = False
        chkDiabetesMellitusP.Enabled = False
        chkDiabetesMellitusPP.Enabled = False
        chkHypertensionC.Enabled = False
        chkDiabetesMellitusC.Enabled = False

        chkCurrentlyBFInfantPregnancy.Enabled = False
        chkCurrentlyBFChildPregnancy.Enabled = False

        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.OnlineApplication AndAlso Not mParticipant.Certification Is Nothing Then

            ' The boxes are re-enabled only online, with a certification that is valid (and a
            ' mid-certification assessment that is absent or valid) or pending and editable.
            If (mParticipant.Certification.IsValid AndAlso _
                    (mParticipant.MidCertificationAssessment Is Nothing OrElse mParticipant.MidCertificationAssessment.IsValid)) _
                    OrElse (mParticipant.Certification.IsPending AndAlso Not IsViewOnly) Then

                Select Case mWicStatusCode
                Case Enums.WicStatusCode.Pregnant
                    chkHypertensionP.Enabled = True
                    chkDiabetesMellitusP.Enabled = True

                    EnablePregnantCurrentlyBFControls()

                Case Enums.WicStatusCode.BreastFeeding, Enums.WicStatusCode.NonBreastFeeding
                    chkHypertensionPP.Enabled = True
                    chkDiabetesMellitusPP.Enabled = True
                Case Enums.WicStatusCode.Child, Enums.WicStatusCode.Infant
                    chkHypertensionC.Enabled = True
                    chkDiabetesMellitusC.Enabled = True
                End Select
            End If
        End If

    End Sub ' DisableAllControls 

    ''' <summary>
    ''' The tab page is blanket-disabled first, and then EnableDisableHouseholdSmoking runs. Calling
    ''' it afterwards keeps its own enabling rule from being overwritten by the blanket disable.
    ''' </summary>
    Private Sub DisablePostpartumInfoControls()

        GuiUtils.DisableAllChildControls(Me.utpPostpartumInformation)

        EnableDisableHouseholdSmoking()

    End Sub ' DisablePostpartumInfoControls 

    ''' <summary>
    ''' Same order as the postpartum version: blanket-disable, then let the household-smoking and
    ''' multiple-births rules reapply their own states.
    ''' </summary>
    Private Sub DisablePregnancyInfoControls()

        GuiUtils.DisableAllChildControls(utpPregnancyInformation)

        EnableDisableHouseholdSmoking()

        EnableDisableExpectingMultipleBirths()

    End Sub ' DisablePregnancyInfoControls 

    ''' <summary>
    ''' Maps two cigarette counts to a change code by the first rule that matches. Either count
    ''' equal to 98 or MaximumIns gives "9". A drop gives "2" when the current count is 0, otherwise
    ''' "1". A rise gives "4" from 0, otherwise "5". Both zero gives "8", and any other equal pair
    ''' gives "0". For example, (10, 0) gives "2", (3, 5) gives "5" and (4, 4) gives "0".
    ''' </summary>
    Private Function GetSmokingChangeValue(ByVal FinalTrimesterCigarettesPerDay As Integer, ByVal CurrentCigarettesPerDay As Integer) As String

        Dim SmokingChange As String = String.Empty

        Try

            ' The 98/MaximumIns checks come before any comparison, so (98, 0) yields "9" rather
            ' than "2".
            If FinalTrimesterCigarettesPerDay = 98 OrElse FinalTrimesterCigarettesPerDay = MaximumIns Then
                SmokingChange = "9"
                Return SmokingChange ' SPIRIT - 310
            End If

            If CurrentCigarettesPerDay = 98 OrElse CurrentCigarettesPerDay = MaximumIns Then
                SmokingChange = "9"
                Return SmokingChange ' SPIRIT - 310
            End If

            'quit smoking
            If FinalTrimesterCigarettesPerDay > CurrentCigarettesPerDay Then
                If CurrentCigarettesPerDay = 0 Then
                    SmokingChange = "2"
                    Return SmokingChange ' SPIRIT - 307
                Else
                    SmokingChange = "1"
                    Return SmokingChange ' SPIRIT - 307
                End If
            End If

            If FinalTrimesterCigarettesPerDay < CurrentCigarettesPerDay Then
                If FinalTrimesterCigarettesPerDay = 0 Then
                    SmokingChange = "4"
                    Return SmokingChange ' SPIRIT - 308
                Else
                    SmokingChange = "5"
                    Return SmokingChange ' SPIRIT - 308
                End If
            End If

            ' This must precede the equality test, otherwise (0, 0) would yield "0" instead of
            ' "8".
            If FinalTrimesterCigarettesPerDay = 0 AndAlso CurrentCigarettesPerDay = 0 Then
                SmokingChange = "8"
                Return SmokingChange
            End If

            If FinalTrimesterCigarettesPerDay = CurrentCigarettesPerDay Then
                SmokingChange = "0"
                Return SmokingChange ' SPIRIT - 306
            End If

            SmokingChange = String.Empty

            Return SmokingChange
        Catch exc As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(exc, ParentForm.Text)
        Finally
            ' If an exception was reported by the Catch block, this assignment makes the function
            ' return whatever SmokingChange held at that moment.
            GetSmokingChangeValue = SmokingChange
        End Try

    End Function ' GetSmokingChangeValue 

    ''' <summary>
    ''' Needs an LMP date that is neither DBNull nor Nothing and later than DateTime.MinValue. Age
    ''' is whole years from the member's birth date to that LMP date.
    ''' </summary>
    Private Sub CalculateAgeAtConception()
        Dim AgeAtConception As Integer
        If Not (uccLMPStartDate.Value Is System.DBNull.Value OrElse uccLMPStartDate.Value Is Nothing) Then
            If uccLMPStartDate.Value > DateTime.MinValue Then
                AgeAtConception = WIC.Common.Utilities.GetAgeInYears(mParticipant.Member.DateOfBirth, CType(uccLMPStartDate.Value, Date))
                lblAgeAtConceptionValue.Text = AgeAtConception & " Years"
                ' The pre-pregnancy BMI also depends on the LMP date, so it is recalculated
                ' whenever age at conception is.
                Call CalculateBMI()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows a stored pregnancy pre-pregnancy BMI when one above zero exists. Otherwise it computes
    ''' one from the delivery weight minus the weight gained, with height from the most recent
    ''' anthropometric contact. Any missing input blanks the label instead.
    ''' </summary>
    Public Sub CalculateBMIPP()
        'Mar 2013 PP simplification
        If (Not mParticipant.Pregnancy Is Nothing) AndAlso (mParticipant.Pregnancy.PrepregBMI > 0) Then
            Me.lblBMIValuePP.Text = mParticipant.Pregnancy.PrepregBMI.ToString("##.#")

            Return
        End If


        If Not IsNumeric(umeWeightAtDelivery.Value) OrElse Not IsNumeric(umeWeightGained.Value) OrElse uccLMPStartDatePostpartum.Value Is System.DBNull.Value Then
            lblBMIValuePP.Text = ""

            Return
        End If

        'Calculate participant age in months.
        Dim ParticipantAgeInMonths As Integer = DateDiff(DateInterval.Month, mParticipant.Member.DateOfBirth, CDate(uccLMPStartDatePostpartum.Value))

        If mParticipant.AnthropContacts Is Nothing Then
            ' Replaces the shared mParticipant with a freshly fetched copy, so later code in this
            ' control sees the reloaded participant.
            mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mParticipant.Member.StateWicId)
            If mParticipant.AnthropContacts Is Nothing Then
                lblBMIValuePP.Text = ""

                Return
            End If
        End If


        Dim Ac As AnthropContact = mParticipant.AnthropContacts.GetRecentAnthropcontact()

        Dim HeightInInches As Decimal
        If Not Ac Is Nothing Then
            ' Height is whole inches plus eighths. For example, 64 inches and 4 eighths gives 64.5
            ' inches.
            HeightInInches = CDec(Ac.LengthInches + (Ac.LengthEighths * 0.125))
        Else

            lblBMIValuePP.Text = ""
            Return
        End If

        ' Pre-pregnancy weight is derived by subtraction. For example, 180 lb at delivery with 30
        ' lb gained gives 150 lb.
        Dim WeightInPounds As Decimal = umeWeightAtDelivery.Value - umeWeightGained.Value

        Dim bmiValue As Double
        Dim bmiCalculator As New CdcStatisticsCalculator()
        bmiValue = bmiCalculator.GetBmiStatistics(ParticipantAgeInMonths, CdcStatisticsCalculator.GenderTypeEnum.Female, _
                                CdcStatisticsCalculator.InchesToCm(HeightInInches), CdcStatisticsCalculator.LbsToKg(WeightInPounds)).Bmi

        lblBMIValuePP.Text = bmiValue.ToString("##.#")
        ' The result is written back to the postpartum record only for staff with write access to
        ' assessments. It is parsed from the label, so the stored value is rounded to one decimal,
        ' e.g. 23.46 becomes 23.5.
        If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.Assessments) Then 'Has access level for Create assessment. (Supervisor/or higher)

            If IsNumeric(lblBMIValuePP.Text) Then
                mParticipant.Postpartum.PrepregBMI = CDec(lblBMIValuePP.Text)
            Else
                mParticipant.Postpartum.PrepregBMI = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Computes pre-pregnancy BMI from the entered weight and the LMP date. Any missing or
    ''' non-numeric input blanks the label instead.
    ''' </summary>
    Public Sub CalculateBMI()


        If uccLMPStartDate.Value Is System.DBNull.Value Then
            lblBMIValue.Text = ""

            Return
        End If

        If Not IsNumeric(umePrePregnancyWeight.Text) Then
            lblBMIValue.Text = ""

            Return
        End If


        'Calculate participant age in months.
        Dim ParticipantAgeInMonths As Integer = DateDiff(DateInterval.Month, mParticipant.Member.DateOfBirth, CDate(uccLMPStartDate.Value))


        Dim HeightInInches As Decimal
        ' The business rule IsHidePrePregnancyHeight chooses the height source. When set, height
        ' comes from the most recent anthropometric contact, reloading the participant if contacts
        ' are absent. Otherwise the typed pre-pregnancy height is used.
        If (LocalCache.BusinessRules.IsHidePrePregnancyHeight) Then
            ' determine height from the anthropometric contacts
            If mParticipant.AnthropContacts Is Nothing Then
                mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mParticipant.Member.StateWicId)
                If mParticipant.AnthropContacts Is Nothing Then
                    lblBMIValue.Text = ""

                    Return
                End If
            End If
            Dim Ac As AnthropContact = mParticipant.AnthropContacts.GetRecentAnthropcontact()
            If Not Ac Is Nothing Then
                HeightInInches = CDec(Ac.LengthInches + (Ac.LengthEighths * 0.125))
            Else

                lblBMIValue.Text = ""
                Return
            End If

        Else

            If Not IsNumeric(umePrePregnancyHeight.Text) Then
                lblBMIValue.Text = ""

                Return
            End If

            HeightInInches = CDec(umePrePregnancyHeight.Text)
        End If

        Dim WeightInPounds As Decimal = CDec(umePrePregnancyWeight.Text)

        Dim bmiValue As Double
        Dim bmiCalculator As New CdcStatisticsCalculator()
        bmiValue = bmiCalculator.GetBmiStatistics(ParticipantAgeInMonths, CdcStatisticsCalculator.GenderTypeEnum.Female, _
                                CdcStatisticsCalculator.InchesToCm(HeightInInches), CdcStatisticsCalculator.LbsToKg(WeightInPounds)).Bmi
        lblBMIValue.Text = bmiValue.ToString("##.#")

    End Sub

    ''' <summary>
    ''' For a child linked to a mother, it finds the mother's postpartum infant entry with this
    ''' participant's StateWicId. It then fetches that postpartum record to show gestation from LMP
    ''' to birth. When an LMP date exists, manual gestation entry is cleared and disabled. Every
    ''' matching entry is processed, so a later match overwrites the label.
    ''' </summary>
    Private Sub GetMotherGestationalInfo()
        If mParticipant.Child.MotherStateWicId <> "" Then
            Dim mother As WIC.Participant.Participant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mParticipant.Child.MotherStateWicId)
            If Not mother.PostPartumInfants Is Nothing AndAlso mother.PostPartumInfants.Count > 0 Then
                For Each Infant As PostPartumInfant In mother.PostPartumInfants
                    If Infant.StateWicId = mParticipant.StateWicId Then
                        Dim infantPostpartum As Postpartum = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetPostpartum(Infant.PostPartumId)
                        If infantPostpartum.LmpStartDate > DateTime.MinValue Then
                            ' Weeks are whole days divided by 7 and days are the remainder. For
                            ' example, 275 days gives 39 Weeks 2 Days.
                            lblWeeksDaysGestation.Text = (DateDiff(DateInterval.Day, infantPostpartum.LmpStartDate, mParticipant.Member.DateOfBirth) \ 7) & " Weeks " & (DateDiff(DateInterval.Day, infantPostpartum.LmpStartDate, mParticipant.Member.DateOfBirth) - ((DateDiff(DateInterval.Day, infantPostpartum.LmpStartDate, mParticipant.Member.DateOfBirth) \ 7) * 7)) & " Days"
                            umeGestationWeeks.Text = ""
                            umeGestationWeeks.Enabled = False
                        End If
                    End If
                Next

            End If


        End If
    End Sub

    ''' <summary>
    ''' Left-pads a trimmed month/year string to 7 characters with zeros, e.g. "3/2013" becomes
    ''' "03/2013". Input that is already 7 characters long, or shorter than 2, returns an empty
    ''' string. Longer input comes back trimmed but unpadded.
    ''' </summary>
    Private Function PadMonthWithZeros(ByVal MonthYear As String) As String

        'CHANGE 2286
        Dim Result As String = ""

        If MonthYear.Trim.Length <> 7 Then  'has no expected date
            If MonthYear.Trim.Length > 1 Then
                'must be 7 characters long
                'so add 0 to the front of month
                Result = MonthYear.Trim.PadLeft(7, "0"c)
            End If
        End If

        Return Result

    End Function ' PadMonthWithZeros 

    'mm/yyyy - > mmyyyy
    Private Function ConvertDateToString(ByVal InputDate As String) As String
        ' Expects at least one "/": Arr(1) raises an index error otherwise. Only the first two
        ' parts are joined, e.g. "03/2013" becomes "032013".
        Dim ResultDate As String
        Dim Arr As String()
        Arr = Split(InputDate, "/")
        Dim StrMonth As String
        StrMonth = Arr(0)
        Dim StrYear As String
        StrYear = Arr(1)
        ResultDate = StrMonth & StrYear

        Return ResultDate

    End Function ' ConvertDateToString 

    ''' <summary>
    ''' Depth-first: each child's descendants are enabled before the child itself. The control
    ''' passed in is not changed. Controls.Count is used as a Boolean, so any nonzero count
    ''' recurses.
    ''' </summary>
    Private Sub EnableAllChildControls(ByVal control As Control)
        For Each c As Control In control.Controls

            If c.Controls.Count Then
                EnableAllChildControls(c)
            End If
            c.Enabled = True
        Next

    End Sub ' EnableAllChildControls 

    ''' <summary>
    ''' Returns False in the warehouse application's participant-folder mode. Otherwise it returns
    ''' True only when the breastfeeding-now box, the beyond-one-year box or the amount text differs
    ''' from the Init values captured earlier. An amount of Nothing counts as unchanged when the
    ''' initial amount was empty.
    ''' </summary>
    Private Function DateBreastfeedingVerifiedEnabled() As Boolean 'Added on 3/24/2008 to handle a new business rule, productivity case 7013
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.WarehouseApplication AndAlso Mode = ModeEnum.ParticipantFolder Then
            Return False
        End If
        If chkBreastfeedingNow.Checked = InitChkBFNowState AndAlso _
        chkBFBeyondOneYear.Checked = InitChkBFBeyondOneYr AndAlso _
        ((IsNothing(cboBreastfeedamount.Text) AndAlso InitCboBFAmount.Equals(String.Empty)) OrElse _
        (Not IsNothing(cboBreastfeedamount.Text) AndAlso cboBreastfeedamount.Text = InitCboBFAmount)) Then Return False Else Return True
    End Function

    ''' <summary>
    ''' Loads the combo from the SmokingEnvironmentType dictionary category and passes the
    ''' household's smoking-environment code, or Nothing when there is no household. Nothing is
    ''' loaded when mParticipant is Nothing, and load errors go to the parent form's
    ''' HandleException.
    ''' </summary>
    Private Sub LoadHouseHoldSmoking(ByRef HouseholSmokingComboBox As WIC.Windows.Common.HaloSafe.UltraCombo)
        Dim HouseholSmokingId As Object = Nothing

        If Not mParticipant Is Nothing Then
            Try
                If Not mParticipant.Household Is Nothing Then
                    HouseholSmokingId = mParticipant.Household.SmokingEnvironmentCode
                End If
                HouseholSmokingComboBox.Load(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.SmokingEnvironmentType, False, False, HouseholSmokingId)
            Catch exc As Exception
                CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(exc, ParentForm.Text)
            Finally
                If Not HouseholSmokingId Is Nothing Then
                    HouseholSmokingId = Nothing
                End If

            End Try
        End If

    End Sub 'LoadHouseHoldSmoking

    ''' <summary>
    ''' Same pattern as LoadHouseHoldSmoking, using the TvVideoViewingType category and the child
    ''' record's viewing code, or Nothing when there is no child record.
    ''' </summary>
    Private Sub LoadTvVideoViewing()
        Dim tvVoidoViewingId As Object = Nothing

        If Not mParticipant Is Nothing Then
            Try
                If Not mParticipant.Child() Is Nothing Then
                    tvVoidoViewingId = mParticipant.Child.TvVideoViewingCode
                End If
                ucboTVVideoViewing.Load(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.TvVideoViewingType, False, False, tvVoidoViewingId)
            Catch exc As Exception
                CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(exc, ParentForm.Text)
            Finally
                If Not tvVoidoViewingId Is Nothing Then
                    tvVoidoViewingId = Nothing
                End If

            End Try
        End If

    End Sub 'LoadTvVideoViewing

#End Region 'Utility Functions

End Class
