' Builds reminder alerts for one participant by running a fixed series of checks against the
' participant's certification, bloodwork, food prescriptions, income, residency, education and
' household data. The constructor stores the participant and derives certification and bloodwork
' flags once, which several checks read later, so those flags reflect the data as it stood at
' construction. GetAlerts and GetAllAlerts clear the shared alert list, run the checks in a set
' order, and return that list, with each check adding alerts through CreateAlert. Several checks
' sort the participant's collections in place, so later checks see the order the earlier ones
' left. The pregnancy/breastfeeding and mid-certification checks also query the participant
' services agent for other household members.
Imports Wic.Common
Imports Wic.LocalCache
Imports Wic.ServiceAgents
Imports Wic.Participant
Imports Wic.FoodInstruments
Imports DRALENIA.BPDS.DataAccess

Public Class CpaReview

#Region "Constants"
    ''' <summary>
    ''' The comparison against this value is strict, so an alert needs a week count of 29 or more.
    ''' </summary>
    Private Const GESTATIONAL_WEEKS As Integer = 28
    ''' <summary>
    ''' Interval string passed to DateDiff; "ww" counts calendar weeks between two dates rather than
    ''' whole seven-day spans.
    ''' </summary>
    Private Const WEEKS_FORMAT As String = "ww"
    Private Const MESSAGE_FOR_DELAYED_BLOOD_WORK As String = "Blood Work Pending"
    Private Const MESSAGE_FOR_VERIFY_HOMELESSNESS As String = "Verify Homelessness"
    Private Const MESSAGE_FOR_NUTRITION_EDUCATION As String = "Needs Individual Nutrition Education"
    Private Const MESSAGE_FOR_RESIDENCY_PROOF As String = "Proof of Residency Required"
    Private Const MESSAGE_FOR_ID_PROOF As String = "Proof of ID Required"
    Private Const MESSAGE_FOR_GESTATIONAL_DIABETES As String = "Document Results of Gestational Diabetes"
    Private Const MESSAGE_FOR_PRESUMTIVELY_ELIGIBLE As String = "Participant has a risk factor that indicates they are Presumptively Eligible.  Please, review the Height/Weight/Blood information for the Participant."
    Private Const MESSAGE_FOR_BLOOD_WORK_REQUIRED As String = "Blood work required before first birthday"
    Private Const MESSAGE_FOR_INCOME_PROOF As String = "Proof of Income Required"
    Private Const MESSAGE_FOR_VALID_FOOD_PRESCRIPTION As String = "No Valid Food Prescription"
    Private Const MESSAGE_FOR_VALID_SPECIAL_FOOD_PRESCRIPTION As String = "Special Formula Prescription Expired"
    Private Const MESSAGE_FOR_NEW_FOOD_PACKAGE As String = "A Food Prescription has not been established since the new Food Package rules took effect."
    Private Const MESSAGE_FOR_PREGNANT_AND_BREASTFEEDING As String = "This household contains a member who is pregnant and breastfeeding.  Please review breastfeeding amount."
    ''' <summary>
    ''' A fragment with a space at each end, placed between the participant text and the due date
    ''' read from each data row, giving "&lt;Participant&gt; is due for a Mid-certification
    ''' Assessment on &lt;DueDate&gt;".
    ''' </summary>
    Private Const MESSAGE_FOR_MID_CERTIFICATION_ASSESSMENT_IS_DUE As String = " is due for a Mid-certification Assessment on "
#End Region

#Region "Fields"
    ''' <summary>
    ''' Set by DetermineIfCertificationIsPending at construction.
    ''' </summary>
    Private mHasPendingCertification As Boolean
    ''' <summary>
    ''' True when the newest bloodwork result, by ResultDate, is flagged as delayed; set once in the
    ''' constructor and read by RequiresDelayedBloodwork and
    ''' RequiresRiskFactorForPresumptiveEligibility.
    ''' </summary>
    Private mIsBloodworkDelayed As Boolean
    ''' <summary>
    ''' Only evaluated when the newest bloodwork is not delayed, so it stays False whenever
    ''' mIsBloodworkDelayed is True.
    ''' </summary>
    Private mIsBWExcpReasonReqNote As Boolean
    Private mIsBloodworkNeeded As Boolean
    ''' <summary>
    ''' Gates RequiresNutritionEducation; True only when the member has a certification id and the
    ''' loaded certification reports IsValid.
    ''' </summary>
    Private mIsInCurrentValidCertification As Boolean

    ''' <summary>
    ''' One collection reused by every call; each public entry point clears it before filling it
    ''' again.
    ''' </summary>
    Private mAlerts As New Wic.Participant.Alerts
    Private mParticipant As Wic.Participant.Participant
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Computes the flags in a fixed order; all four read only the participant, so they must run
    ''' after the field is assigned, and they are not refreshed when GetAlerts or GetAllAlerts is
    ''' called later.
    ''' </summary>
    Public Sub New(ByVal participant As Wic.Participant.Participant)
        mParticipant = participant

        DetermineIfCurrentValidCertification()
        DetermineIfCertificationIsPending()
        DetermineIfBloodworkIsDelayed()
        DetermineIfBloodworkIsNeeded()
    End Sub
#End Region

#Region "Tests"
    Private Sub RequiresDelayedBloodwork()
        ' Either flag is enough: a delayed result, or a non-delayed result whose exception reason
        ' needs a note.
        If mIsBloodworkDelayed OrElse mIsBWExcpReasonReqNote Then
            CreateAlert(MESSAGE_FOR_DELAYED_BLOOD_WORK)
        End If
    End Sub

    Private Sub RequiresHomelessnessVerification()
        If mParticipant.Household IsNot Nothing Then
            ' Date.MinValue marks a verification date that was never recorded.
            If mParticipant.Household.IsHomeless AndAlso mParticipant.Household.HomeLessVerifiedDate = Date.MinValue Then
                CreateAlert(MESSAGE_FOR_VERIFY_HOMELESSNESS)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Alerts for an infant who has reached the configured reminder age and has no bloodwork dated
    ''' on or after the current certification start.
    ''' </summary>
    Private Sub RequiresInfantBloodworkByFirstBday()
        Dim isDue As Boolean
        Dim ageInMonths As Double
        If mParticipant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Infant Then

            ' If either collection is missing, isDue stays False and no alert can be raised, even
            ' past the reminder age.
            If mParticipant.BloodworkItems IsNot Nothing AndAlso mParticipant.Certification IsNot Nothing Then
                If mParticipant.BloodworkItems.Count > 0 Then
                    ' Sorting newest first makes index 0 the most recent result; this reorders the
                    ' shared collection for later checks.
                    mParticipant.BloodworkItems.Sort("ResultDate", SortDirection.Descending)

                    ' Get the most recent result
                    Dim mostRecentBloodWork As Bloodwork = mParticipant.BloodworkItems(0)
                    If mostRecentBloodWork.ResultDate >= mParticipant.Certification.StartDate Then
                        isDue = False
                    Else
                        isDue = True
                    End If

                Else
                    isDue = True
                End If
            End If

            ' Get the age in months
            ageInMonths = Wic.Common.Utilities.GetAgeInMonths(mParticipant.Member.DateOfBirth, Date.Today)

            ' Create Alert
            If ageInMonths >= BusinessRules.GetBloodworkReminderMonth Then
                If isDue Then
                    CreateAlert(MESSAGE_FOR_BLOOD_WORK_REQUIRED)
                End If
            End If
        End If
      
    End Sub

    ''' <summary>
    ''' Alerts a high-risk participant in a valid certification who lacks a recent education contact
    ''' of method "1" since the member's certification start.
    ''' </summary>
    Private Sub RequiresNutritionEducation()
        Dim RiskyMethodCount As Integer
        Dim minimumEducationContactsCount As Integer
        Const RiskyMethodCode As String = "1"
        Dim isRriskyContactMethodUsed As Boolean = False
        Dim IsEducationValidated As Boolean = True



        ' A certification with a VOC document skips the whole check.
        If Me.mParticipant.Certification IsNot Nothing Then
            If Me.mParticipant.Certification.HasVocDocument Then
                IsEducationValidated = False
            End If
        End If


        If IsEducationValidated Then
            minimumEducationContactsCount = BusinessRules.GetMinimumEducationContactsCount
            ' A configured minimum of zero or less turns the check off.
            If minimumEducationContactsCount > 0 Then
                If Me.mIsInCurrentValidCertification AndAlso Me.mParticipant.IsHighRisk Then
                    If Me.mParticipant.EducationContacts IsNot Nothing Then
                        If Me.mParticipant.EducationContacts.Count > 0 Then
                            ' The ascending sort means the 30-day test below is tried on older
                            ' contacts first until one qualifies.
                            Me.mParticipant.EducationContacts.Sort("ContactDate", SortDirection.Ascending)

                            For Each educationContact As WIC.Participant.EducationContact In Me.mParticipant.EducationContacts
                                ' Only contacts on or after the member's certification start
                                ' count.
                                If educationContact.ContactDate >= Me.mParticipant.Member.CertStartDate Then
                                    If educationContact.MethodCode = RiskyMethodCode Then
                                        RiskyMethodCount = RiskyMethodCount + 1

                                        If Not isRriskyContactMethodUsed Then
                                            ' DateDiff by day counts days from contact to today; a
                                            ' contact 29 days old qualifies, one 30 days old does
                                            ' not.
                                            isRriskyContactMethodUsed = (DateDiff(DateInterval.Day, educationContact.ContactDate, Today) < 30)
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    End If
                    ' AndAlso binds tighter than OrElse, so this reads (count below minimum and
                    ' count zero) OrElse no qualifying recent contact; for example, 2 risky
                    ' contacts, both 45 days old, leave isRriskyContactMethodUsed False and raise
                    ' the alert.
                    If RiskyMethodCount < minimumEducationContactsCount AndAlso RiskyMethodCount = 0 OrElse Not isRriskyContactMethodUsed Then
                        CreateAlert(MESSAGE_FOR_NUTRITION_EDUCATION)
                    Else
                        If RiskyMethodCount > 0 Then
                            ' make sure that the risky method has been used in the past 30 days
                            If Not isRriskyContactMethodUsed Then
                                CreateAlert(MESSAGE_FOR_NUTRITION_EDUCATION)
                            End If
                        End If
                    End If
                  
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Alerts for missing income proof unless either the current certification or the one before it
    ''' has a VOC document.
    ''' </summary>
    Private Sub RequiresProofOfIncome()
        Dim isPendingProof As Boolean
        Dim isValidated As Boolean
        Dim previousCertWasValidated As Boolean

        'Needs to be re-certifying and not be educationvalidated
        If mParticipant.Certification IsNot Nothing AndAlso mParticipant.Certifications IsNot Nothing Then
            Dim certs As WIC.Participant.Certifications = mParticipant.Certifications
            Dim certStartDate As Date = mParticipant.Certification.StartDate
            Dim filters As New Filters
            ' Keeps only certifications that started before the current one, so certs holds the
            ' earlier certifications.
            filters.Add(New Filter("StartDate", OperatorType.LessThan, certStartDate), ComparerType.And)
            certs = mParticipant.Certifications.Search(filters)

            If certs.Count > 0 Then
                ' The highest CertificationId among the earlier certifications is taken as the
                ' previous one.
                certs.Sort("CertificationId", SortDirection.Descending)
                If certs(0).HasVocDocument Then
                    previousCertWasValidated = True
                End If
            End If
        End If

        ' Starts True and is cleared by a VOC document on the current or previous certification;
        ' only a True value leads to the income test.
        isValidated = True
        If mParticipant.Certification IsNot Nothing Then
            If mParticipant.Certification.HasVocDocument Then
                isValidated = False
            End If
        End If
        If previousCertWasValidated Then
            isValidated = False
        End If

        ' Newest screen first, so index 0 is the latest income contact.
        mParticipant.IncomeContacts.Sort("ScreenDate", SortDirection.Descending)

        If isValidated Then
            If mParticipant.IncomeContacts.Count > 0 Then
                ' Only the latest screen matters; older pending screens are ignored.
                If mParticipant.IncomeContacts(0).IsPendingProof Then
                    isPendingProof = True
                End If
            Else
                ' No income contacts at all counts as pending proof.
                isPendingProof = True
            End If

            If isPendingProof Then
                CreateAlert(MESSAGE_FOR_INCOME_PROOF)
            End If
        End If
    End Sub

    Private Sub RequiresProofOfID()
        ' "-1" or an empty code both count as no ID proof recorded.
        If mParticipant.Member.IdentificationProofCode = "-1" OrElse mParticipant.Member.IdentificationProofCode = "" Then
            If mParticipant.Certification IsNot Nothing Then
                ' The alert is limited to a valid certification without a VOC document.
                If mParticipant.Certification.IsValid AndAlso Not mParticipant.Certification.HasVocDocument Then
                    CreateAlert(MESSAGE_FOR_ID_PROOF)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Alerts for residency proof when the household is not homeless, has no homelessness
    ''' verification date, and the member's residency proof code is "-1" or "D".
    ''' </summary>
    Private Sub RequiresProofOfResidency()
        Dim isValidated As Boolean = True
        ' With no household loaded, isValidated stays True and no alert is raised.
        If mParticipant.Household IsNot Nothing Then
            If Not mParticipant.Household.IsHomeless AndAlso mParticipant.Household.HomeLessVerifiedDate = Date.MinValue Then
                isValidated = False
            End If
        End If

        If Not isValidated Then
            If mParticipant.Member.ResidencyProofCode = "-1" OrElse mParticipant.Member.ResidencyProofCode = "D" Then

                If mParticipant.Certification IsNot Nothing Then
                    If mParticipant.Certification.IsValid AndAlso Not mParticipant.Certification.HasVocDocument Then
                        CreateAlert(MESSAGE_FOR_RESIDENCY_PROOF)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' For a pregnant participant lacking risk factor "302", alerts once the last menstrual period
    ''' start lies more than 28 calendar weeks in the past.
    ''' </summary>
    Private Sub RequiresRiskFactorForGestationalDiabetes()
        If mParticipant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Pregnant Then
            Dim isPresumptivelyEligible As Boolean = Not mParticipant.HasRiskFactor("302")

            If isPresumptivelyEligible Then
                If mParticipant.Pregnancy IsNot Nothing Then
                    ' Date.MinValue means no LMP date was recorded, so the week count is skipped.
                    If mParticipant.Pregnancy.LmpStartDate <> Date.MinValue Then
                        If DateDiff(WEEKS_FORMAT, mParticipant.Pregnancy.LmpStartDate, Date.Today) > GESTATIONAL_WEEKS Then
                            CreateAlert(MESSAGE_FOR_GESTATIONAL_DIABETES)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raises the alert only when certification risk factors exist and include code "503", and
    ''' there are anthropometric contacts or bloodwork is delayed or needed.
    ''' </summary>
    Private Sub RequiresRiskFactorForPresumptiveEligibility()
        If mParticipant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Pregnant Then
            Dim isPresumptivelyEligible As Boolean = True

            If mParticipant.CertificationRiskFactors IsNot Nothing AndAlso mParticipant.CertificationRiskFactors.Count > 0 Then
                For Each riskFactor As RiskFactor In mParticipant.CertificationRiskFactors
                    If riskFactor.RiskFactorCode = "503" Then
                        isPresumptivelyEligible = False
                        Exit For
                    End If
                Next

                If Not isPresumptivelyEligible Then
                    ' Reads the bloodwork flags set in the constructor, not current data.
                    If mParticipant.AnthropContacts.Count > 0 OrElse mIsBloodworkDelayed OrElse mIsBloodworkNeeded Then
                        CreateAlert(MESSAGE_FOR_PRESUMTIVELY_ELIGIBLE)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Decides the food-prescription alert from the newest prescription's date compared with the
    ''' current certification start, with infants whose breastfeeding code is "1" excluded.
    ''' </summary>
    Private Sub RequiresValidFoodPrescription()
        Dim hasPrescription As Integer = 0
        Dim needsPrescription As Boolean

        If mParticipant.FoodPrescriptions IsNot Nothing Then
            If mParticipant.FoodPrescriptions.Count > 0 Then
                ' Descending sort puts the newest prescription at index 0; this undoes the
                ' ascending order left by the special formula check that runs first.
                mParticipant.FoodPrescriptions.Sort("PrescriptionDate", SortDirection.Descending)
                If mParticipant.Member.WicStatusCode <> Wic.Common.Enums.WicStatusCode.Infant Then
                    If mParticipant.Certification IsNot Nothing Then
                        ' A prescription written on or after the certification start counts as
                        ' current.
                        If mParticipant.FoodPrescriptions(0).PrescriptionDate >= mParticipant.Certification.StartDate Then
                            hasPrescription = 1
                        End If
                    End If
                Else
                    'If infant is not breast feeding, check their food prescription like normal
                    If mParticipant.Child IsNot Nothing AndAlso mParticipant.Child.AmountBreastfeedingCode = "1" Then
                        needsPrescription = False
                    ElseIf mParticipant.Certification IsNot Nothing AndAlso mParticipant.FoodPrescriptions(0).PrescriptionDate >= mParticipant.Certification.StartDate Then
                        hasPrescription = 1
                    End If
                End If
            Else
                'If infant is not breast feeding, check their food prescription like normal; otherwise, do nothing because breastfeeding child does not require a food prescription
                If mParticipant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Infant Then
                    If mParticipant.Child IsNot Nothing AndAlso mParticipant.Child.AmountBreastfeedingCode = "1" Then
                        needsPrescription = False
                    End If
                Else
                    needsPrescription = True
                End If
            End If
        Else
            needsPrescription = True
        End If

        ' Infants with breastfeeding code "1" match neither branch, so they never get this alert.
        If mParticipant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Infant AndAlso (mParticipant.Child Is Nothing OrElse mParticipant.Child.AmountBreastfeedingCode <> "1") Then
            ' needsPrescription is only set True on paths where hasPrescription stays 0, so in
            ' practice the alert depends on hasPrescription alone.
            If hasPrescription = 0 OrElse needsPrescription Then
                CreateAlert(MESSAGE_FOR_VALID_FOOD_PRESCRIPTION)
            End If
        ElseIf mParticipant.Member.WicStatusCode <> Wic.Common.Enums.WicStatusCode.Infant Then
            If hasPrescription = 0 OrElse needsPrescription Then
                CreateAlert(MESSAGE_FOR_VALID_FOOD_PRESCRIPTION)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Looks for an expired special formula item, checking CheckSpecialFormulaValidity only when a
    ''' prescription dated within the certification period up to today is found.
    ''' </summary>
    Private Sub RequiresValidSpecialFormulaPrescription()

        If mParticipant.FoodPrescriptions IsNot Nothing AndAlso mParticipant.FoodPrescriptions.Count > 0 AndAlso mParticipant.Certification IsNot Nothing Then
            If mParticipant.FoodPrescriptions.Count = 1 Then
                ' With one prescription, index 0 is that prescription and no sort is needed.
                If mParticipant.FoodPrescriptions(0).PrescriptionDate >= mParticipant.Certification.StartDate AndAlso mParticipant.FoodPrescriptions(0).PrescriptionDate <= Date.Today Then
                    Me.CheckSpecialFormulaValidity()
                End If
            Else
                ' After this ascending sort index 0 is the oldest prescription, and
                ' CheckSpecialFormulaValidity inspects index 0.
                mParticipant.FoodPrescriptions.Sort("PrescriptionDate", SortDirection.Ascending)

                ' Starts at the oldest prescription's age in days, the largest age in the list.
                Dim numDaysFromLatestPrescription As Integer = DateDiff(DateInterval.Day, mParticipant.FoodPrescriptions(0).PrescriptionDate, Date.Today)

                For Counter As Integer = 0 To mParticipant.FoodPrescriptions.Count - 1
                    ' Trace: prescriptions 10 and 3 days old with the certification started 20
                    ' days ago pass at index 0 (10 <= 10, within range), so the check runs; with
                    ' the certification started 5 days ago, index 0 fails the range, then at index
                    ' 1 10 <= 3 is false and the loop ends without checking.
                    If numDaysFromLatestPrescription <= DateDiff(DateInterval.Day, mParticipant.FoodPrescriptions(Counter).PrescriptionDate, Date.Today) AndAlso _
                        (mParticipant.FoodPrescriptions(Counter).PrescriptionDate >= mParticipant.Certification.StartDate And mParticipant.FoodPrescriptions(Counter).PrescriptionDate <= Date.Today) Then

                        Me.CheckSpecialFormulaValidity()

                        Exit For
                    Else
                        numDaysFromLatestPrescription = DateDiff(DateInterval.Day, mParticipant.FoodPrescriptions(Counter).PrescriptionDate, Date.Today)
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Alerts when the prescription at index 0 predates the configured food package implementation
    ''' date, once that date has arrived.
    ''' </summary>
    Private Sub RequiresNewFoodPrescription()
        If mParticipant.FoodPrescriptions IsNot Nothing AndAlso mParticipant.FoodPrescriptions.Count > 0 AndAlso mParticipant.Certification IsNot Nothing Then
            Dim pkgImplDt As Date = BusinessRules.GetFoodPackageImplementationDate()
            ' An implementation date still in the future turns the check off.
            If pkgImplDt <= Today.Date Then
                If mParticipant.FoodPrescriptions.Count = 1 Then
                    If mParticipant.FoodPrescriptions(0).PrescriptionDate < pkgImplDt Then
                        CreateAlert(MESSAGE_FOR_NEW_FOOD_PACKAGE)
                    End If
                Else
                    ' Ascending order makes index 0 the oldest prescription, which is the one
                    ' compared with the implementation date below.
                    mParticipant.FoodPrescriptions.Sort("PrescriptionDate", SortDirection.Ascending)

                    Dim diff As Integer = DateDiff(DateInterval.Day, mParticipant.FoodPrescriptions(0).PrescriptionDate, Date.Today)

                    For Counter As Integer = 0 To mParticipant.FoodPrescriptions.Count - 1
                        ' Uses the same age-and-range walk as
                        ' RequiresValidSpecialFormulaPrescription; once a prescription passes, the
                        ' decision depends on index 0.
                        If diff <= DateDiff(DateInterval.Day, mParticipant.FoodPrescriptions(Counter).PrescriptionDate, Date.Today) AndAlso _
                            mParticipant.FoodPrescriptions(Counter).PrescriptionDate >= mParticipant.Certification.StartDate AndAlso mParticipant.FoodPrescriptions(Counter).PrescriptionDate <= Date.Today Then
                            ' Exit For on both outcomes means at most one alert from the loop.
                            If mParticipant.FoodPrescriptions(0).PrescriptionDate >= pkgImplDt Then
                                Exit For
                            Else
                                CreateAlert(MESSAGE_FOR_NEW_FOOD_PACKAGE)
                                Exit For
                            End If
                        Else
                            diff = DateDiff(DateInterval.Day, mParticipant.FoodPrescriptions(Counter).PrescriptionDate, Date.Today)
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raises at most one alert when the participant, or any other pregnant household member, is
    ''' certified, not terminated, and recorded as breastfeeding.
    ''' </summary>
    Private Sub RequiresPregnantBFVerification()

        If ((mParticipant.Member IsNot Nothing) AndAlso _
            (mParticipant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Pregnant) AndAlso (mParticipant.Pregnancy IsNot Nothing)) Then
            ' A CertificationId of zero or less, or a terminated member, skips the participant's
            ' own check but still lets the household scan run.
            If mParticipant.Member.CertificationId > 0 AndAlso Not mParticipant.Member.IsTerminated Then
                If (mParticipant.Pregnancy.HasBreastfeedingAmount = True OrElse _
                (mParticipant.Pregnancy.IsCurrentlyBreastfeedingInfant = True OrElse _
                mParticipant.Pregnancy.IsCurrentlyBreastfeedingChild = True)) Then
                    CreateAlert(Me.MESSAGE_FOR_PREGNANT_AND_BREASTFEEDING)
                    ' Exiting here avoids loading household members once the alert is already
                    ' raised.
                    Exit Sub
                End If
            End If
        End If


        ' Fetches every member of the household from the services agent, then drops the current
        ' participant by StateWicId.
        Dim householdMembers As List(Of Member) = Instance.ParticipantServicesAgent().GetHouseholdMembers(mParticipant.Member.HouseholdId).ToTypedList()
        Dim otherHouseholdMembers As List(Of Member) = householdMembers.Select(Function(M) M).Where(Function(M) M.StateWicId <> mParticipant.StateWicId).ToList()

        For Each member As Member In otherHouseholdMembers
            If member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Pregnant Then
                ' Loads the full participant record only for pregnant members, since their
                ' pregnancy data is needed.
                Dim householdMemberParticipant As Wic.Participant.Participant = Instance.ParticipantServicesAgent().GetParticipant(member.StateWicId)
                If ((householdMemberParticipant.Pregnancy IsNot Nothing) AndAlso (householdMemberParticipant.Member IsNot Nothing)) Then
                    If householdMemberParticipant.Member.CertificationId > 0 AndAlso Not householdMemberParticipant.Member.IsTerminated Then
                        If householdMemberParticipant.Pregnancy.HasBreastfeedingAmount = True OrElse _
                           (householdMemberParticipant.Pregnancy.IsCurrentlyBreastfeedingInfant = True OrElse _
                            householdMemberParticipant.Pregnancy.IsCurrentlyBreastfeedingChild = True) Then
                            CreateAlert(Me.MESSAGE_FOR_PREGNANT_AND_BREASTFEEDING)
                            Exit Sub
                        End If
                    End If
                End If
            End If
        Next
   
    End Sub
#End Region

#Region "Utilities"
    ''' <summary>
    ''' Every alert is stamped with the participant's ids and today's date, and marked not protected
    ''' and not farmer market; only the message varies.
    ''' </summary>
    Private Sub CreateAlert(ByVal message As String)
        Dim newAlert As New Wic.Participant.Alert
        newAlert.StateWicId = mParticipant.StateWicId
        newAlert.HouseholdId = mParticipant.Member.HouseholdId
        newAlert.IsProtected = False
        newAlert.ActiveDate = DateTime.Today
        newAlert.IsFarmerMarket = False
        newAlert.MessageText = message
        mAlerts.Add(newAlert)
    End Sub

    ''' <summary>
    ''' Inspects only the prescription at index 0, so its result depends on how the caller last
    ''' sorted the collection.
    ''' </summary>
    Private Sub CheckSpecialFormulaValidity()
        If mParticipant.FoodPrescriptions(0).FoodPrescriptionItems.Count > 0 Then
            For Each rxItem As FoodPrescriptionItem In mParticipant.FoodPrescriptions(0).FoodPrescriptionItems
                ' Date.MinValue means no end date; an end date before today counts as expired.
                If rxItem.SpecialRxEndDate <> Date.MinValue AndAlso rxItem.SpecialRxEndDate < Date.Today Then
                    ' the current certification must have a special Rx that ends before the current date (meaning it's expired).
                    ' expired foods should receive an alert
                    CreateAlert(MESSAGE_FOR_VALID_SPECIAL_FOOD_PRESCRIPTION)
                    ' One expired item is enough; the alert is added once per call.
                    Exit Sub
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sets the delayed and note flags from the newest bloodwork result; with no certification or
    ''' no results both flags keep their default False.
    ''' </summary>
    Private Sub DetermineIfBloodworkIsDelayed()
        If mParticipant.Certification IsNot Nothing AndAlso mParticipant.BloodworkItems IsNot Nothing Then
            If mParticipant.BloodworkItems.Count > 0 Then
                mParticipant.BloodworkItems.Sort("ResultDate", SortDirection.Descending)

                ' Get the most recent result
                Dim mostRecentBloodWork As Bloodwork = mParticipant.BloodworkItems(0)
                If mostRecentBloodWork IsNot Nothing Then
                    If mostRecentBloodWork.IsDelayed Then
                        mIsBloodworkDelayed = True
                    Else
                        mIsBloodworkDelayed = False
                    End If

                    ' The note flag is only considered when the result is not delayed, since
                    ' either one already triggers the same alert.
                    If Not mIsBloodworkDelayed Then
                        'Check if this blood work has a note.
                        If BusinessRules.RequiresBWNote AndAlso mostRecentBloodWork.DoesBWExcpReasonReqNote Then
                            mIsBWExcpReasonReqNote = True
                        Else
                            mIsBWExcpReasonReqNote = False
                        End If

                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marks bloodwork as needed when no result is found, or when the result returned by MostRecent
    ''' predates the certification start.
    ''' </summary>
    Private Sub DetermineIfBloodworkIsNeeded()
        Dim bw As New Bloodwork

        If mParticipant.BloodworkItems IsNot Nothing AndAlso mParticipant.Certification IsNot Nothing Then
            ' Without bloodwork items or a certification, bw stays the newly created Bloodwork and
            ' is not replaced.
            bw = mParticipant.BloodworkItems.MostRecent(mParticipant.Certification.StartDate)
        End If
        If bw IsNot Nothing AndAlso mParticipant.Certification IsNot Nothing Then
            If bw.ResultDate < mParticipant.Certification.StartDate Then
                ' Bloodwork doesn't need to be completely delayed like the participant above
                mIsBloodworkNeeded = True
            End If
        Else
            mIsBloodworkNeeded = True
        End If
    End Sub

    Private Sub DetermineIfCertificationIsPending()
        mHasPendingCertification = False
        ' A pending flag is only taken from the certification when the member has a pending
        ' certification id.
        If mParticipant.Member.PendingCertificationId > 0 AndAlso CBool(mParticipant.Certification IsNot Nothing) Then
            mHasPendingCertification = mParticipant.Certification.IsPending
        End If
    End Sub

    Private Sub DetermineIfCurrentValidCertification()
        mIsInCurrentValidCertification = False

        ' Both a certification id and a loaded certification are required; otherwise the flag
        ' stays False.
        If mParticipant.Member.CertificationId > 0 AndAlso mParticipant.Certification IsNot Nothing Then
            mIsInCurrentValidCertification = mParticipant.Certification.IsValid
        End If
    End Sub

    ''' <summary>
    ''' Adds one alert per household member returned as due for a mid-certification assessment
    ''' within the period, using each row's Participant and DueDate columns.
    ''' </summary>
    Private Sub DetermineIfHouseholdMembersDueForMidCertification()
        Dim dsMid As New DataSet
        dsMid = Instance.ParticipantServicesAgent.GetGetHouseholdMembersWithMidCertDueDateWithinPeriod(mParticipant.StateWicId)
        ' Guards against a missing data set, no tables or no rows before reading the first table.
        If dsMid IsNot Nothing AndAlso dsMid.Tables.Count > 0 AndAlso dsMid.Tables(0).Rows.Count > 0 Then
            Dim alertMsg As String
            For rowIdx As Integer = 0 To dsMid.Tables(0).Rows.Count - 1
                ' Convert.ToString turns a database null into an empty string, so a row with a
                ' missing column still yields a message.
                alertMsg = Convert.ToString(dsMid.Tables(0).Rows(rowIdx)("Participant")) & MESSAGE_FOR_MID_CERTIFICATION_ASSESSMENT_IS_DUE & Convert.ToString(dsMid.Tables(0).Rows(rowIdx)("DueDate"))
                CreateAlert(alertMsg)
            Next
            CreateAlert("")
        End If
    End Sub

#End Region

#Region "Interface"
    ''' <summary>
    ''' Runs the checks for any member who is not terminated, without requiring a certification id,
    ''' and without the household mid-certification check.
    ''' </summary>
    Public Function GetAlerts() As Wic.Participant.Alerts
        ' Clear any previous edit errors
        mAlerts.Clear()

        ' Select all applicable tests that check to see if the participant is ready to be cerified
        If mParticipant.Member.IsTerminated = False Then

            ' Runs before RequiresValidFoodPrescription and RequiresNewFoodPrescription, because
            ' each of these sorts FoodPrescriptions in place and the checks read index 0.
            RequiresValidSpecialFormulaPrescription()

            RequiresNutritionEducation()
            RequiresValidFoodPrescription()

            RequiresDelayedBloodwork()
            RequiresProofOfIncome()

            RequiresProofOfResidency()
            ' ID proof alerts are generated only when the business rule enables them.
            If BusinessRules.GetGenerateIDAlert Then
                RequiresProofOfID()
            End If
            RequiresHomelessnessVerification()
            RequiresRiskFactorForPresumptiveEligibility()
            RequiresInfantBloodworkByFirstBday()

            ' Only require Gestational Diabetes Lab Results and the Risk Factor on the mother if the DB setting is set to permit it.
            If BusinessRules.GetGestationDiabetesReminder Then
                RequiresRiskFactorForGestationalDiabetes()
            End If

            RequiresNewFoodPrescription()
            RequiresPregnantBFVerification()
        End If

        Return mAlerts

    End Function

    ''' <summary>
    ''' Extends GetAlerts with household mid-certification alerts, requires a current certification
    ''' id, and runs the pregnancy/breastfeeding check even for terminated or uncertified members.
    ''' </summary>
    Public Function GetAllAlerts(ByVal anotherHouseholdMemberIsOpen As Boolean) As Wic.Participant.Alerts
        ' Clear any previous edit errors
        mAlerts.Clear()

        If mParticipant.Member.CertificationId > 0 AndAlso mParticipant.Member.IsTerminated = False Then

            ' When another household member's record is already open, the household
            ' mid-certification alerts are skipped.
            If Not anotherHouseholdMemberIsOpen Then
                DetermineIfHouseholdMembersDueForMidCertification()
            End If

            RequiresValidSpecialFormulaPrescription()

            RequiresNutritionEducation()
            RequiresValidFoodPrescription()

            RequiresDelayedBloodwork()
            RequiresProofOfIncome()

            RequiresProofOfResidency()
            If BusinessRules.GetGenerateIDAlert Then
                RequiresProofOfID()
            End If
            RequiresHomelessnessVerification()
            RequiresRiskFactorForPresumptiveEligibility()
            RequiresInfantBloodworkByFirstBday()

            ' Only require Gestational Diabetes Lab Results and the Risk Factor on the mother if the DB setting is set to permit it.
            If BusinessRules.GetGestationDiabetesReminder Then
                RequiresRiskFactorForGestationalDiabetes()
            End If

            RequiresNewFoodPrescription()
        End If
        ' Sits outside the certification test, so household breastfeeding alerts can appear for
        ' any participant.
        RequiresPregnantBFVerification()

        Return mAlerts

    End Function
#End Region

End Class
