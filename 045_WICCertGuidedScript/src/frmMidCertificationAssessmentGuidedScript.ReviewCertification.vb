' Checks a participant's mid-certification assessment by running a fixed series of checks:
' demographics, income, ID and residency proof, height/weight, bloodwork, health info, postpartum
' infants, nutrition assessment, risk factors, referrals, nutrition education and SOAP notes.
' ReviewCertification runs the sequence and calls the private helpers below. Most helpers read the
' form's Participant against the current certification start date, and a few ask the participant
' service agent instead. Each failed check appends one message to a log that opens with a heading
' item and adds one to a running count. Failures are shown together in a modal log viewer and the
' function returns False; if there are none, a confirmation box appears and it returns True.
Option Explicit On
Option Strict On

Imports System.Text
Imports WIC.Participant.Participant
Imports WIC.Common.ResourceManager
Imports WIC.LocalCache
Imports DRALENIA.BPDS.Windows.Forms

Partial Public Class frmMidCertificationAssessmentGuidedScript
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private Class Variables "

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Runs every check in order and does not stop at the first failure, so the user sees all
    ''' problems at once. The Boolean result comes from the two branches at the end.
    ''' </summary>
    Private Function ReviewCertification() As Boolean
        Dim returnValue As Boolean
        Dim bfVenaVendor As Boolean
        Dim log As New WIC.Common.Log
        ' errorCount is raised once for the heading as well as once per failure, so the summary at
        ' the end subtracts one to report only real failures.
        Dim errorCount As Integer = 0
        Dim logItem As New WIC.Common.LogItem
        Dim eventText As StringBuilder = New StringBuilder()

        ' The heading is always the first log item. That is why the final test is log.Count > 1,
        ' not log.Count > 0.
        eventText.Append("==================================================")
        eventText.Append(ControlChars.NewLine)
        ' The participant's formatted name is put in place of the "participantname" placeholder in
        ' the heading text.
        eventText.Append(ReviewCertErrorHeading.Replace("participantname", WIC.Common.Utilities.BuildParticipantNameWithPeriod(mParticipant.Member.FirstName, mParticipant.Member.MiddleInitial, mParticipant.Member.LastName)))
        eventText.Append(ControlChars.NewLine)

        logItem.EventText = eventText.ToString()
        log.Add(logItem)

        errorCount += 1

        ' 'Is Demographics entered.
        If Not Me.Participant.CertHistoryControl.IsDemographicsEntered Then
            logItem = New WIC.Common.LogItem
            ' Resource messages mark line breaks with the token "NL". Each one is replaced by a
            ' real newline before logging, and the same pattern repeats for nearly every message
            ' below.
            logItem.EventText = mResourceManager.GetString(10173).Replace("NL", ControlChars.NewLine)
            log.Add(logItem)
            errorCount += 1
        End If

        ' 'Does participant have current month IncomeContact?
        If Not Me.Participant.IncomeContacts Is Nothing Then
            ' When IncomeContacts is Nothing this whole check is skipped. When it is empty, OrElse
            ' stops before GetMostRecentIncomeContact runs. Otherwise the error is raised if the
            ' latest income contact belongs to a different certification start date.
            If Me.Participant.IncomeContacts.Count = 0 OrElse Me.Participant.IncomeContacts.GetMostRecentIncomeContact().CertStartDate <> Me.Participant.Certification.StartDate Then
                logItem = New WIC.Common.LogItem
                logItem.EventText = mResourceManager.GetString(10174).Replace("NL", ControlChars.NewLine)
                log.Add(logItem)
                errorCount += 1
            End If
        End If

        ' IsIdentificationProofEntered also returns False when Member is Nothing, so a missing
        ' member is reported as missing ID proof.
        If Not IsIdentificationProofEntered() Then
            logItem = New WIC.Common.LogItem
            logItem.EventText = "Error: No proof of ID was found for current certification attempt." & ControlChars.NewLine & "Please review the ID information on the Demographics tab of the Demographic Information dialog." & ControlChars.NewLine
            log.Add(logItem)
            errorCount += 1
        End If

        If Not IsResidencyProofEntered() Then
            logItem = New WIC.Common.LogItem
            logItem.EventText = "Error: No proof of residency was found for current certification attempt." & ControlChars.NewLine & "Please review the residency information on the Demographics tab of the Demographic Information dialog." & ControlChars.NewLine
            log.Add(logItem)
            errorCount += 1
        End If

        ' bfVenaVendor starts True and turns False in only one case. When it is False, both
        ' height/weight checks below are skipped.
        bfVenaVendor = True

        ' Example: the absent-participant rule is off, the participant was not present and any
        ' non-empty reason code was recorded, so bfVenaVendor becomes False. And does not
        ' short-circuit, so all three operands are evaluated.
        If BusinessRules.RequiresHtWtIfNotPhysicallyPresent = False And Me.Participant.Certification.IsPhysicallyPresent = False And Me.Participant.Certification.ReasonNotPresentCode <> "" Then
            bfVenaVendor = False
        End If

        ' ' 'Has participant got recent Ht, Wt entry?
        If bfVenaVendor And Not IsRecentHeightWeight() Then

            ''No Vena Vendor and State/Agency do not want to retrieve Height/Weight from prior cert. for MCA.

            If BusinessRules.RequiresHtWtIfNotPhysicallyPresent = True And Me.Participant.Certification.IsPhysicallyPresent = False Then
                ' The state requires height/weight from absent participants, so a missing recent
                ' measurement is an error whether or not a reason code exists.
                logItem = New WIC.Common.LogItem
                logItem.EventText = mResourceManager.GetString(10175).Replace("NL", ControlChars.NewLine)
                log.Add(logItem)
                errorCount += 1

            ElseIf BusinessRules.RequiresHtWtIfNotPhysicallyPresent = False And Me.Participant.Certification.IsPhysicallyPresent = False And Me.Participant.Certification.ReasonNotPresentCode = String.Empty Then
                ' Reached when the rule is off, the participant was absent and no reason code was
                ' recorded. With a reason code, bfVenaVendor would already be False and this block
                ' would not run.
                logItem = New WIC.Common.LogItem
                logItem.EventText = mResourceManager.GetString(10175).Replace("NL", ControlChars.NewLine)
                log.Add(logItem)
                errorCount += 1
                ''Physically Present 
            ElseIf HasPresumptiveEligibility() = False And Me.Participant.Certification.IsPhysicallyPresent Then

                ' A physically present participant gets this error unless they carry the risk
                ' factor HasPresumptiveEligibility looks for. With that risk factor they pass
                ' without a recent measurement.
                logItem = New WIC.Common.LogItem
                logItem.EventText = mResourceManager.GetString(10175).Replace("NL", ControlChars.NewLine)
                log.Add(logItem)

                errorCount += 1

            End If
        End If

        ' ' 'Is participant's height/weigt details entered>60 days older
        If IsHtWtDetailsEntered60DaysOlder() And bfVenaVendor Then
            ' This check is independent of the recent-measurement check above, so both messages
            ' can appear for the same participant.
            logItem = New WIC.Common.LogItem
            logItem.EventText = mResourceManager.GetString(10176).Replace("NL", ControlChars.NewLine)
            log.Add(logItem)
            errorCount += 1
        End If

        ' Derived like the height/weight rule. The flag is set when RequiresBlood is on, or when
        ' the participant was absent and either the absent rule is on or no reason code was given.
        ' Example: RequiresBlood off and the participant present leaves it False, and the whole
        ' bloodwork section is skipped for every status.
        Dim isBloodWorkRecordRequired As Boolean
        isBloodWorkRecordRequired = False

        If BusinessRules.RequiresBlood Then

            isBloodWorkRecordRequired = True
        Else

            If BusinessRules.RequiresBloodIfNotPhysicallyPresent = True And Me.Participant.Certification.IsPhysicallyPresent = False Then
                isBloodWorkRecordRequired = True

            ElseIf BusinessRules.RequiresBloodIfNotPhysicallyPresent = False And Me.Participant.Certification.IsPhysicallyPresent = False And Me.Participant.Certification.ReasonNotPresentCode = String.Empty Then
                isBloodWorkRecordRequired = True
            End If
        End If

        '' 'Has recent bloodwork?
        Dim skipChildBloodworkCheck As Boolean

        If isBloodWorkRecordRequired Then

            ' Only participants without recent bloodwork are examined further. Which message is
            ' logged depends on the WIC status code.
            If Not IsRecentBloodwork() Then
                ' Pregnant, breastfeeding and non-breastfeeding participants get the adult
                ' bloodwork message with no further conditions.
                If Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding Or Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding Or Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant Then

                    logItem = New WIC.Common.LogItem
                    logItem.EventText = mResourceManager.GetString(10177).Replace("NL", ControlChars.NewLine)
                    log.Add(logItem)
                    errorCount += 1

                ElseIf Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant Then

                    ' A DateOfBirth of Date.MinValue is treated as unknown, and such an infant
                    ' gets no bloodwork error.
                    If Not Me.Participant.Member.DateOfBirth = Date.MinValue Then
                        Dim memberAgeNow As Double
                        ' The age in whole months up to today is compared with the business-rule
                        ' threshold. Example: with a threshold of 9, a 10-month-old goes on to the
                        ' checks below and an 8-month-old gets no message.
                        memberAgeNow = WIC.Common.Utilities.GetAgeInMonths(Me.Participant.Member.DateOfBirth, Date.Today)
                        If memberAgeNow >= BusinessRules.GetInfantBloodwork Then

                            ' These three branches repeat the conditions that set
                            ' isBloodWorkRecordRequired. So for an infant at or above the
                            ' threshold, one of them matches and the message is logged.
                            If BusinessRules.RequiresBlood Then
                                logItem = New WIC.Common.LogItem
                                logItem.EventText = mResourceManager.GetString(10177).Replace("NL", ControlChars.NewLine)
                                log.Add(logItem)
                                errorCount += 1

                            ElseIf BusinessRules.RequiresBloodIfNotPhysicallyPresent = True And Me.Participant.Certification.IsPhysicallyPresent = False Then

                                logItem = New WIC.Common.LogItem
                                logItem.EventText = mResourceManager.GetString(10177).Replace("NL", ControlChars.NewLine)
                                log.Add(logItem)
                                errorCount += 1

                            ElseIf BusinessRules.RequiresBloodIfNotPhysicallyPresent = False And Me.Participant.Certification.IsPhysicallyPresent = False And Me.Participant.Certification.ReasonNotPresentCode = String.Empty Then

                                logItem = New WIC.Common.LogItem
                                logItem.EventText = mResourceManager.GetString(10177).Replace("NL", ControlChars.NewLine)
                                log.Add(logItem)
                                errorCount += 1
                            End If

                        End If
                    End If
                    ''Child Bloodwork 
                ElseIf Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.Child Then

                    ' For a child the branches are tried in order and only the first match logs
                    ' the child message. Each match sets skipChildBloodworkCheck, which starts
                    ' False, so the follow-up age checks further down add nothing more.
                    If BusinessRules.RequiresBlood Then

                        logItem = New WIC.Common.LogItem
                        logItem.EventText = mResourceManager.GetString(10178).Replace("NL", ControlChars.NewLine)
                        log.Add(logItem)
                        errorCount += 1
                        skipChildBloodworkCheck = True

                    ElseIf BusinessRules.RequiresBloodIfNotPhysicallyPresent = True And Me.Participant.Certification.IsPhysicallyPresent = False Then

                        logItem = New WIC.Common.LogItem
                        logItem.EventText = mResourceManager.GetString(10178).Replace("NL", ControlChars.NewLine)
                        log.Add(logItem)
                        errorCount += 1
                        skipChildBloodworkCheck = True

                    ElseIf BusinessRules.RequiresBloodIfNotPhysicallyPresent = False And Me.Participant.Certification.IsPhysicallyPresent = False And Me.Participant.Certification.ReasonNotPresentCode = String.Empty Then

                        logItem = New WIC.Common.LogItem
                        logItem.EventText = mResourceManager.GetString(10178).Replace("NL", ControlChars.NewLine)
                        log.Add(logItem)
                        errorCount += 1
                        skipChildBloodworkCheck = True
                    ElseIf BusinessRules.ShouldCheckSubsequentCertification And MostRecentWicStatus = WIC.Common.Enums.WicStatusCode.Infant Then

                        ' With subsequent-certification checking on, a child whose most recent
                        ' status was Infant is flagged without looking at bloodwork records.
                        logItem = New WIC.Common.LogItem
                        logItem.EventText = mResourceManager.GetString(10178).Replace("NL", ControlChars.NewLine)
                        log.Add(logItem)
                        errorCount += 1
                        skipChildBloodworkCheck = True

                    ElseIf BusinessRules.ShouldCheckSubsequentCertification And MostRecentWicStatus = WIC.Common.Enums.WicStatusCode.Child And BloodworkFoundForCertification() = False Then
                        ' A child whose previous status was also Child is flagged when no
                        ' bloodwork is linked to the current certification.
                        logItem = New WIC.Common.LogItem
                        logItem.EventText = mResourceManager.GetString(10178).Replace("NL", ControlChars.NewLine)
                        log.Add(logItem)
                        errorCount += 1
                        skipChildBloodworkCheck = True

                    ElseIf BusinessRules.ShouldCheckSubsequentCertification And MostRecentWicStatus = WIC.Common.Enums.WicStatusCode.Child And BloodworkFoundForCertification() = True And HasAnemia() = True And TwoYearsOrOlder() = False Then

                        ' Bloodwork exists, but anemia on this certification combined with being
                        ' under two years old still requires a new record.
                        logItem = New WIC.Common.LogItem
                        logItem.EventText = mResourceManager.GetString(10178).Replace("NL", ControlChars.NewLine)
                        log.Add(logItem)
                        errorCount += 1
                        skipChildBloodworkCheck = True

                    ElseIf BusinessRules.ShouldCheckSubsequentCertification And MostRecentWicStatus = WIC.Common.Enums.WicStatusCode.Child And BloodworkFoundForCertification() = True And HasAnemiaRegardlessOfCertification() = True And (TwoYearsOrOlder() = True And HasBloodworkContactsForLastYear() = False) Then

                        ' Anemia found on any certification, together with being two or older and
                        ' having no bloodwork contacts in the last year, requires a new record.
                        logItem = New WIC.Common.LogItem
                        logItem.EventText = mResourceManager.GetString(10178).Replace("NL", ControlChars.NewLine)
                        log.Add(logItem)
                        errorCount += 1
                        skipChildBloodworkCheck = True

                    ElseIf BusinessRules.ShouldCheckSubsequentCertification And MostRecentWicStatus = WIC.Common.Enums.WicStatusCode.Child And BloodworkFoundForCertification() = True And HasAnemia() = True And TwoYearsOrOlder() = True Then

                        ' Anemia on the current certification for a child two or older is flagged
                        ' even when bloodwork was found.
                        logItem = New WIC.Common.LogItem
                        logItem.EventText = mResourceManager.GetString(10178).Replace("NL", ControlChars.NewLine)
                        log.Add(logItem)
                        errorCount += 1
                        skipChildBloodworkCheck = True

                    ElseIf BusinessRules.ShouldCheckSubsequentCertification And MostRecentWicStatus = WIC.Common.Enums.WicStatusCode.Child And BloodworkFoundForCertification() = True And HasAnemiaRegardlessOfCertification() = True And TwoYearsOrOlder() = True Then

                        ' Same as above, but the anemia may come from any certification rather
                        ' than only the current one.
                        logItem = New WIC.Common.LogItem
                        logItem.EventText = mResourceManager.GetString(10178).Replace("NL", ControlChars.NewLine)
                        log.Add(logItem)
                        errorCount += 1
                        skipChildBloodworkCheck = True

                    ElseIf BusinessRules.ShouldCheckSubsequentCertification = False And MostRecentWicStatus = WIC.Common.Enums.WicStatusCode.Child And BloodworkFoundForPriorCertification() = True Then

                        ' With subsequent-certification checking off, bloodwork found on the prior
                        ' certification is itself the condition that raises this message.
                        logItem = New WIC.Common.LogItem
                        logItem.EventText = mResourceManager.GetString(10178).Replace("NL", ControlChars.NewLine)
                        log.Add(logItem)
                        errorCount += 1
                        skipChildBloodworkCheck = True

                    End If

                    If Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.Child Then
                        If Not skipChildBloodworkCheck Then
                            ' Reached only when no branch above matched. With
                            ' subsequent-certification checking off, bloodwork 90 or more days old
                            ' logs its own message.
                            If BusinessRules.ShouldCheckSubsequentCertification = False And IsBloodwork90DaysOrMoreOlder() Then

                                logItem = New WIC.Common.LogItem
                                logItem.EventText = mResourceManager.GetString(10179).Replace("NL", ControlChars.NewLine)
                                log.Add(logItem)
                                errorCount += 1
                                skipChildBloodworkCheck = True

                            End If
                        End If

                        If Not skipChildBloodworkCheck Then
                            ' Still nothing logged: with subsequent-certification checking on, any
                            ' existing bloodwork record raises a different message. The skip flag
                            ' lets at most one of these two follow-ups fire.
                            If BusinessRules.ShouldCheckSubsequentCertification And HasBloodworkRecords() = True Then

                                logItem = New WIC.Common.LogItem
                                logItem.EventText = mResourceManager.GetString(10180).Replace("NL", ControlChars.NewLine)
                                log.Add(logItem)
                                errorCount += 1
                                skipChildBloodworkCheck = True
                            End If
                        End If

                    End If

                End If
            End If
        End If


        ' 'Is Health info entered for Infant,Child, Pregnant, and BF/Non-Bf
        If Not Me.Participant.Member Is Nothing AndAlso (Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.Child Or Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant) AndAlso Not Me.Participant.CertHistoryControl.IsHealthInfoEntered Then
            ' Health info is checked in three status groups, each with its own message. A Nothing
            ' Member skips all three through AndAlso, and statuses outside these groups are never
            ' checked.
            logItem = New WIC.Common.LogItem
            logItem.EventText = mResourceManager.GetString(10181).Replace("NL", ControlChars.NewLine)
            log.Add(logItem)
            errorCount += 1
        End If

        If Not Me.Participant.Member Is Nothing AndAlso Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant AndAlso Not Me.Participant.CertHistoryControl.IsHealthInfoEntered Then
            logItem = New WIC.Common.LogItem
            logItem.EventText = mResourceManager.GetString(10182).Replace("NL", ControlChars.NewLine)
            log.Add(logItem)
            errorCount += 1
        End If

        If Not Me.Participant.Member Is Nothing AndAlso (Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding Or Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding) AndAlso Not Me.Participant.CertHistoryControl.IsHealthInfoEntered Then
            logItem = New WIC.Common.LogItem
            logItem.EventText = mResourceManager.GetString(10183).Replace("NL", ControlChars.NewLine)
            log.Add(logItem)
            errorCount += 1
        End If

        'Is postpartum infatn exists for valid bf status            
        If (Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding Or Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding) AndAlso Not Me.Participant.Postpartum Is Nothing AndAlso DoesPostpartumInfantExists() = False Then
            ' Only breastfeeding and non-breastfeeding participants with a Postpartum record are
            ' checked. When Postpartum is Nothing, no error is logged.
            logItem = New WIC.Common.LogItem
            logItem.EventText = mResourceManager.GetString(10184).Replace("NL", ControlChars.NewLine)
            log.Add(logItem)
            errorCount += 1
        End If

        '551 : MCA
        '' '  'Has atleast one Nutrition Assessment?
        If BusinessRules.GetVENAIsRequired() Then
            ''Is Vena entered for Current participant Certification
            If (Me.Participant.VenaContacts.Count = 0) OrElse CurrentVenaContactExist() = False Then
                ' A zero count stops the test before the service call. Otherwise the service is
                ' asked whether an assessment exists for the certification start date.
                logItem = New WIC.Common.LogItem
                logItem.EventText = WIC.Common.ResourceManager.GetString(10581, Nothing).Replace("NL", ControlChars.NewLine)
                log.Add(logItem)
                errorCount += 1
            ElseIf GetVenaContactMismatch() Then
                ' The mismatch check runs only when an assessment exists, so at most one of these
                ' two nutrition-assessment messages is logged.
                logItem = New WIC.Common.LogItem
                ' This message is logged as returned, without the "NL" replacement used elsewhere.
                logItem.EventText = WIC.Common.ResourceManager.GetString(10712, Nothing)
                log.Add(logItem)
                errorCount += 1
            End If
        End If

        ' 'Does participant has atleast one risk factor
        If Not HasAtleastOneRiskFactor() Then
            ' HasAtleastOneRiskFactor accepts either a risk factor on the server-side nutrition
            ' assessment or a locally held risk factor for this certification.
            logItem = New WIC.Common.LogItem
            logItem.EventText = mResourceManager.GetString(10185).Replace("NL", ControlChars.NewLine)
            log.Add(logItem)
            errorCount += 1
        End If

        'Has atleast one Referral?
        If Not HasAtleastOneReferral() Then
            ' Only referrals dated on or after the certification start date satisfy this check.
            logItem = New WIC.Common.LogItem
            logItem.EventText = mResourceManager.GetString(10186).Replace("NL", ControlChars.NewLine)
            log.Add(logItem)
            errorCount += 1
        End If

        ' 'Has atleast one Nutrition Education?
        If (BusinessRules.GetClnNutritionEducationIsRequired()) Then
            ' Or evaluates both sides. The error is logged if either the history-control flag or
            ' the local contact search finds no education entry.
            If Me.Participant.CertHistoryControl.IsNutritionEducationEntered = False Or IsNutritionEducationEntered() = False Then
                logItem = New WIC.Common.LogItem
                logItem.EventText = mResourceManager.GetString(10187).Replace("NL", ControlChars.NewLine)
                log.Add(logItem)
                errorCount += 1
            End If
        End If

        ' 'Are SOAP Notes Entered?
        If (BusinessRules.GetClnSOAPIsrequired()) Then
            ' The result here rests only on the history-control flag. No contact records are
            ' searched.
            If mParticipant.CertHistoryControl.IsSOAPNotesEntered = False Then
                logItem = New WIC.Common.LogItem
                logItem.EventText = mResourceManager.GetString(10188).Replace("NL", ControlChars.NewLine)
                log.Add(logItem)
                errorCount += 1
            End If
        End If

        Dim errorItem As WIC.Windows.Common.frmViewLog

        ' More than one item means at least one failure follows the heading.
        If log.Count > 1 Then ' Error work on Mid_certification Assessment 
            logItem = New WIC.Common.LogItem
            ' "XX" becomes the failure count. Example: three failed checks leave errorCount at 4,
            ' so the summary reports 3.
            logItem.EventText = mResourceManager.GetString(10189).Replace("XX", CStr(errorCount - 1)).Replace("NL", ControlChars.NewLine)
            log.Add(logItem)

            ' ShowDialog blocks until the user closes the log, and only then does the function
            ' return False.
            errorItem = New WIC.Windows.Common.frmViewLog
            With errorItem
                .Text = ReviewCertificationToolText
                .TextToDisplay = log.ToString
                .CallingModule = Common.CallingModuleTypeEnum.CapPlan
                .CallingProcess = "E"
                .AgencyId = mParticipant.Member.AgencyId
                .ClinicId = mParticipant.Member.ClinicId
                .ShowDialog()
            End With
            If log.Count > 1 Then
                Return False
            End If
        Else
            ' No failures were logged, so the user is told the certification is correct and True
            ' is returned.
            MsgBox(CertificationInfoCorrect, MsgBoxStyle.Exclamation, MessageBoxCaption)
            Return True
        End If

        Return returnValue
    End Function

    ''' <summary>
    ''' To check if IdentificationProofCode is added in Demographics Screen
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function IsIdentificationProofEntered() As Boolean

        If Not Me.Participant.Member Is Nothing Then
            ' Only the code "X" counts as no proof. Any other code counts as entered, and a
            ' Nothing Member counts as not entered.
            If Me.Participant.Member.IdentificationProofCode <> "X" Then 'Not (None)
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' To check if ResidencyProofCode is added in Demographics Screen
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function IsResidencyProofEntered() As Boolean
        If Not Me.Participant.Member Is Nothing Then
            ' Uses the same rule as ID proof, applied to the residency proof code.
            If Me.Participant.Member.ResidencyProofCode <> "X" Then 'Not (None)
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns True only when a certification exists, there are anthropometric contacts and the
    ''' collection returns a contact for the current certification start date. When that lookup
    ''' returns Nothing, the function falls through to its default False.
    ''' </summary>
    Private Function IsRecentHeightWeight() As Boolean
        If Not Me.Participant.Certification Is Nothing Then

            If Me.Participant.AnthropContacts.Count > 0 Then

                Dim recentAnthropContact As WIC.Participant.AnthropContact
                recentAnthropContact = Me.Participant.AnthropContacts.GetRecentAnthropcontactForCertification(mParticipant.Certification.StartDate)

                If Not recentAnthropContact Is Nothing Then
                    Return True
                End If
            Else
                Return False
            End If

        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' A linear scan that stops at the first certification risk factor whose code equals
    ''' RiskFactorId. A Nothing collection or no match returns False.
    ''' </summary>
    Private Function HasPresumptiveEligibility() As Boolean
        Dim returnValue As Boolean = False
        If Not Me.Participant.CertificationRiskFactors Is Nothing Then

            For Each CertificationRiskFactor As WIC.Participant.RiskFactor In Me.Participant.CertificationRiskFactors

                If CertificationRiskFactor.RiskFactorCode = RiskFactorId Then
                    returnValue = True
                    Exit For
                End If

            Next
        End If


        Return returnValue
    End Function

    ''' <summary>
    ''' Requires both a Postpartum record and at least one PostPartumInfants entry. The Postpartum
    ''' test guards the PostPartumInfants access.
    ''' </summary>
    Private Function DoesPostpartumInfantExists() As Boolean

        If Not Me.Participant.Postpartum Is Nothing Then
            If Me.Participant.PostPartumInfants.Count > 0 Then
                Return True
            End If
        End If


        Return False
    End Function

    ''' <summary>
    ''' Have Risk Factors?
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function HasAtleastOneRiskFactor() As Boolean

        ' The service is consulted first, and only when nutrition assessment contacts exist
        ' locally. It is asked whether the assessment for the certification start date carries
        ' risk factors; if not, the local risk factors are tried next.
        If mParticipant.VenaContacts.Count > 0 Then

            Dim nutritionHasRiskfactors As Boolean = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetNutritionAssessmentHasRiskFactors(mParticipant.StateWicId, mParticipant.Certification.StartDate, Date.MinValue)
            If nutritionHasRiskfactors Then
                Return True
            End If
        End If

        'WIC Risk Factors
        If Not Me.Participant.CertificationRiskFactors Is Nothing Then
            ' The filter matches risk factors whose CertificationId equals the current
            ' certification's. Contains is True when any item matches.
            Dim filters1 As New DRALENIA.BPDS.DataAccess.Filters()
            filters1.Add(New DRALENIA.BPDS.DataAccess.Filter("CertificationId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, Me.Participant.Certification.CertificationId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            If Me.Participant.CertificationRiskFactors.Contains(filters1) Then
                filters1 = Nothing
                Return True
            End If

        End If
        Return False
    End Function

    Private Function CurrentVenaContactExist() As Boolean

        ' The existence test runs on the server, keyed by the participant's state ID and the
        ' certification start date, rather than on the local contact list.
        Dim venaAssessmentExists As Boolean = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetNutritionAssessmentExists(mParticipant.StateWicId, mParticipant.Certification.StartDate, Date.MinValue)
        Return venaAssessmentExists

    End Function

    Private Function GetVenaContactMismatch() As Boolean
        ' The service compares the recorded assessment with the participant's current status, age
        ' category and both breastfeeding amounts. True means they disagree, which
        ' ReviewCertification logs as its own error.
        Return WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetNutritionAssessmentMismatchesCertification(Participant.StateWicId, Participant.Certification.StartDate, Participant.WicStatus, Participant.AgeCategory, Participant.AmountBreastfeeding1, Participant.AmountBreastfeeding2)
    End Function

    Private Function HasAtleastOneReferral() As Boolean
        If Not Me.Participant.ReferralContactListItems Is Nothing AndAlso Me.Participant.ReferralContactListItems.Count > 0 Then

            Dim filters As New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ReferralDate", DRALENIA.BPDS.DataAccess.OperatorType.GreaterThanOrEqualTo, Me.Participant.Certification.StartDate), DRALENIA.BPDS.DataAccess.ComparerType.And)
            ' The search returns only referrals dated on or after the start date. A Nothing or
            ' empty collection, or no match, falls through to the Boolean default of False.
            Dim referrals As WIC.Participant.ReferralContactListItems = CType(Me.Participant.ReferralContactListItems.Search(filters), WIC.Participant.ReferralContactListItems)
            If referrals.Count > 0 Then
                Return True
            End If
        End If
    End Function

    Private Function IsNutritionEducationEntered() As Boolean
        If Not Me.Participant.EducationContacts Is Nothing Then
            If Not Me.Participant.Certification Is Nothing Then
                ' Returns True at the first education contact dated on or after the certification
                ' start date. Nothing contacts, Nothing certification or no such contact yields
                ' False.
                For Each eduContact As WIC.Participant.EducationContact In Me.Participant.EducationContacts
                    If eduContact.ContactDate >= Me.Participant.Certification.StartDate Then
                        Return True
                    End If
                Next
            Else
                Return False
            End If
        End If
    End Function

#End Region

End Class
