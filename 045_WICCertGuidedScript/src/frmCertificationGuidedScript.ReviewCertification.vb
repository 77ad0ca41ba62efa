' Validates the participant's current certification before it is accepted. ReviewCertification
' runs a fixed sequence of checks against the Participant and mParticipant objects: demographics,
' income, ID, residency, height and weight, bloodwork, health information, postpartum infants,
' VENA assessment, risk factors, referrals, nutrition education and SOAP notes. Each failed check
' appends one LogItem to a shared Log and bumps ErrorCount. The helper functions below read the
' participant's collections, and some query the participant services agent. If anything beyond the
' heading was logged, the whole log is shown in a modal frmViewLog and False is returned;
' otherwise a confirmation box is shown and True is returned.
#Region "Imports"

Imports System.Text
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.Participant
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.LocalCache.Windows
Imports WIC.LocalCache
Imports WIC.ServiceAgents

#End Region

Partial Public Class frmCertificationGuidedScript
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Class-Level Declarations"

#End Region


#Region "Review Certification"

    ''' <summary>
    ''' Returns True only when no check adds an error. Callers get False after the error log dialog
    ''' has been closed. ErrorLog collects one item per problem, with a heading item first, so its
    ''' count is always at least 1.
    ''' </summary>
    Private Function ReviewCertification() As Boolean

        Dim ReturnValue As Boolean
        Dim ErrorLog As New Log
        Dim LogItem As LogItem
        Dim ErrorCount As Integer = 0
        Dim TextBuilder As StringBuilder

        ErrorCount = 0

        'Reviews participant information for any missing data
        '========================================================
        LogItem = New Common.LogItem()
        TextBuilder = New StringBuilder()
        TextBuilder.Append("==================================================")
        TextBuilder.Append(vbCrLf)
        ' The heading template's "participantname" token is replaced by the formatted name built
        ' from mParticipant.Member, so every log starts by naming whose certification is being
        ' reviewed.
        TextBuilder.Append(ReviewCertErrorHeading.Replace("participantname", WIC.Common.Utilities.BuildParticipantNameWithPeriod(mParticipant.Member.FirstName, mParticipant.Member.MiddleInitial, mParticipant.Member.LastName)))
        TextBuilder.Append(vbCrLf)

        ' The heading is logged and counted like an error. ErrorCount therefore starts at 1, and
        ' the summary later subtracts one to report only real problems.
        LogItem.EventText = TextBuilder.ToString
        ErrorLog.Add(LogItem)
        ErrorCount = ErrorCount + 1

        'Checks if the demographic information were entered or not
        '=============================================================
        If Not (Participant.CertHistoryControl.IsDemographicsEntered) Then
            LogItem = New Common.LogItem()
            ' Resource texts use the token "NL" for line breaks, which is replaced with vbCrLf
            ' before the text is logged; the same pattern repeats for every resource message
            ' below.
            LogItem.EventText = mResourceManager.GetString(10173).Replace("NL", vbCrLf)
            ErrorLog.Add(LogItem)
            ErrorCount = ErrorCount + 1
        End If

        ' The income check is skipped entirely when the IncomeContacts collection itself is
        ' Nothing.
        If Participant.IncomeContacts IsNot Nothing Then
            ' OrElse short-circuits, so GetMostRecentIncomeContact is never called on an empty
            ' collection. An error is logged either when there are no income contacts or when the
            ' latest one's CertStartDate is not exactly the certification StartDate; any
            ' difference, even in the time part, counts.
            If Participant.IncomeContacts.Count = 0 OrElse DateTime.Compare(Participant.IncomeContacts.GetMostRecentIncomeContact().CertStartDate, Participant.Certification.StartDate) <> 0 Then
                LogItem = New Common.LogItem()
                LogItem.EventText = mResourceManager.GetString(10174).Replace("NL", vbCrLf)
                ErrorLog.Add(LogItem)
                ErrorCount = ErrorCount + 1
            End If
        End If

        'Checks ID
        '===========
        If Not IsIdentificationProofEntered() Then
            LogItem = New Common.LogItem()
            LogItem.EventText = "Error: No proof of ID was found for current certification attempt." & vbCrLf & "Please review the ID information on the Demographics tab of the Demographic Information dialog." & vbCrLf
            ErrorLog.Add(LogItem)
            ErrorCount = ErrorCount + 1
        End If

        'Checks residency
        '=================
        If Not IsResidencyProofEntered() Then
            LogItem = New Common.LogItem()
            LogItem.EventText = "Error: No proof of residency was found for current certification attempt." & vbCrLf & "Please review the residency information on the Demographics tab of the Demographic Information dialog." & vbCrLf
            ErrorLog.Add(LogItem)
            ErrorCount = ErrorCount + 1
        End If

        'Checks height and weight
        '========================== 

        Dim flgCheckHeighWeight As Boolean = True

        ' Height and weight are exempt only when all three hold: the business rule does not
        ' require them for absent participants, the participant was not physically present, and a
        ' not-present reason code was chosen. VB's And does not short-circuit, so every operand is
        ' evaluated. Example: rule False, present False, reason code set gives flag False, so
        ' neither the missing nor the 60-day height/weight errors are raised.
        If Not BusinessRules.RequiresHtWtIfNotPhysicallyPresent And Not Participant.Certification.IsPhysicallyPresent And Not Participant.Certification.ReasonNotPresentCode = "" Then
            flgCheckHeighWeight = False
        End If

        'check for height and weight only if USDANotPresent reason code is NOT SELECTED
        '==============================================================================

        If flgCheckHeighWeight = True AndAlso Not IsRecentHeightWeight() Then
            ' All three branches log the same message; they differ only in who qualifies. An
            ' absent participant errs when the rule requires data, or when it doesn't and no
            ' reason code was given. A present participant errs unless HasPresumptiveEligibility
            ' finds risk factor "503". Absent participants with a reason code under a
            ' non-requiring rule never reach this block, because the flag is already False.
            If BusinessRules.RequiresHtWtIfNotPhysicallyPresent And Not Participant.Certification.IsPhysicallyPresent Then
                LogItem = New LogItem()
                LogItem.EventText = mResourceManager.GetString(10175).Replace("NL", vbCrLf)
                ErrorLog.Add(LogItem)
                ErrorCount = ErrorCount + 1
            ElseIf Not BusinessRules.RequiresHtWtIfNotPhysicallyPresent And Not Participant.Certification.IsPhysicallyPresent And Participant.Certification.ReasonNotPresentCode = String.Empty Then
                LogItem = New LogItem()
                LogItem.EventText = mResourceManager.GetString(10175).Replace("NL", vbCrLf)
                ErrorLog.Add(LogItem)
                ErrorCount = ErrorCount + 1
            ElseIf Not HasPresumptiveEligibility() And Participant.Certification.IsPhysicallyPresent Then
                LogItem = New LogItem()
                LogItem.EventText = mResourceManager.GetString(10175).Replace("NL", vbCrLf)
                ErrorLog.Add(LogItem)
                ErrorCount = ErrorCount + 1
            End If
        End If

        'check the Ht and Wt was taken within 60 days
        '=============================================
        If IsHtWtDetailsEntered60DaysOlder() And flgCheckHeighWeight = True Then
            LogItem = New LogItem()
            LogItem.EventText = mResourceManager.GetString(10176).Replace("NL", vbCrLf)
            ErrorLog.Add(LogItem)
            ErrorCount = ErrorCount + 1
        End If

        'Check Blood Work
        '==================
        Dim CheckBlood As Boolean = False

        ' Bloodwork is checked under the same three-way rule as height and weight: always when
        ' blood is required, when it is required for absent participants and the participant is
        ' absent, or when it isn't but the participant is absent without a reason code.
        If BusinessRules.RequiresBlood() Then
            CheckBlood = True
        ElseIf BusinessRules.RequiresBloodIfNotPhysicallyPresent And Not Participant.Certification.IsPhysicallyPresent Then
            CheckBlood = True
        ElseIf Not BusinessRules.RequiresBloodIfNotPhysicallyPresent And Not Participant.Certification.IsPhysicallyPresent And Participant.Certification.ReasonNotPresentCode = String.Empty Then
            CheckBlood = True
        End If

        ' Set when a child bloodwork error is logged, so the follow-up 90-day and existing-records
        ' messages below are not added on top of it.
        Dim bloodworkerror As Boolean = False

        ' IsRecentBloodwork is only called when bloodwork applies; a recent result skips every
        ' message in this section.
        If CheckBlood = True AndAlso Not IsRecentBloodwork() Then

            'Check Blood Work for pregnant, breast feeding, non breast feeding participant
            '============================================================================

            If Participant.Certification.WicStatusCode = Enums.WicStatusCode.BreastFeeding Or Participant.Certification.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding Or Participant.Certification.WicStatusCode = Enums.WicStatusCode.Pregnant Then
                LogItem = New LogItem()
                LogItem.EventText = mResourceManager.GetString(10177).Replace("NL", vbCrLf)
                ErrorLog.Add(LogItem)
                ErrorCount = ErrorCount + 1

            ElseIf Participant.Certification.WicStatusCode = Enums.WicStatusCode.Infant Then
                'Check Blood Work for infant
                '============================

                If Participant.Member.DateOfBirth <> Nothing Then

                    ' Age is measured up to today, not up to the certification start. An infant
                    ' whose age in months equals GetInfantBloodwork already qualifies, because the
                    ' comparison is >=; younger infants get no bloodwork error at all.
                    Dim intAgeInMonths As Double = WIC.Common.Utilities.GetAgeInMonths(Participant.Member.DateOfBirth, Date.Today)

                    If intAgeInMonths >= BusinessRules.GetInfantBloodwork Then
                        ' These repeat the CheckBlood conditions, so the message is logged when
                        ' the rule that switched on the check still holds; the first true branch
                        ' wins and only one message is added.
                        If BusinessRules.RequiresBlood Then
                            LogItem = New LogItem()
                            LogItem.EventText = mResourceManager.GetString(10177).Replace("NL", vbCrLf)
                            ErrorLog.Add(LogItem)
                            ErrorCount = ErrorCount + 1
                        ElseIf BusinessRules.RequiresBloodIfNotPhysicallyPresent And Not Participant.Certification.IsPhysicallyPresent Then
                            LogItem = New LogItem()
                            LogItem.EventText = mResourceManager.GetString(10177).Replace("NL", vbCrLf)
                            ErrorLog.Add(LogItem)
                            ErrorCount = ErrorCount + 1
                        ElseIf Not BusinessRules.RequiresBloodIfNotPhysicallyPresent And Not Participant.Certification.IsPhysicallyPresent And Participant.Certification.ReasonNotPresentCode = String.Empty Then
                            LogItem = New LogItem()
                            LogItem.EventText = mResourceManager.GetString(10177).Replace("NL", vbCrLf)
                            ErrorLog.Add(LogItem)
                            ErrorCount = ErrorCount + 1
                        End If
                    End If
                End If

                'Check Blood Work for child
                '===========================
            ElseIf Participant.Certification.WicStatusCode = Enums.WicStatusCode.Child Then

                ' This is an ElseIf chain, so at most one child bloodwork message is logged; the
                ' first matching condition decides, and every branch sets bloodworkerror.
                If BusinessRules.RequiresBlood() Then
                    LogItem = New LogItem()
                    LogItem.EventText = mResourceManager.GetString(10178).Replace("NL", vbCrLf)
                    ErrorLog.Add(LogItem)
                    ErrorCount = ErrorCount + 1
                    bloodworkerror = True

                ElseIf BusinessRules.RequiresBloodIfNotPhysicallyPresent And Not Participant.Certification.IsPhysicallyPresent Then
                    LogItem = New LogItem()
                    LogItem.EventText = mResourceManager.GetString(10178).Replace("NL", vbCrLf)
                    ErrorLog.Add(LogItem)
                    ErrorCount = ErrorCount + 1
                    bloodworkerror = True

                ElseIf Not BusinessRules.RequiresBloodIfNotPhysicallyPresent And Not Participant.Certification.IsPhysicallyPresent And Participant.Certification.ReasonNotPresentCode = String.Empty Then
                    LogItem = New LogItem()
                    LogItem.EventText = mResourceManager.GetString(10178).Replace("NL", vbCrLf)
                    ErrorLog.Add(LogItem)
                    ErrorCount = ErrorCount + 1
                    bloodworkerror = True

                ElseIf BusinessRules.ShouldCheckSubsequentCertification And MostRecentWicStatus() = Enums.WicStatusCode.Infant Then
                    LogItem = New LogItem()
                    LogItem.EventText = mResourceManager.GetString(10178).Replace("NL", vbCrLf)
                    ErrorLog.Add(LogItem)
                    ErrorCount = ErrorCount + 1
                    bloodworkerror = True

                ElseIf BusinessRules.ShouldCheckSubsequentCertification And MostRecentWicStatus() = Enums.WicStatusCode.Child And Not BloodworkFoundForCertification() Then
                    LogItem = New LogItem()
                    LogItem.EventText = mResourceManager.GetString(10178).Replace("NL", vbCrLf)
                    ErrorLog.Add(LogItem)
                    ErrorCount = ErrorCount + 1
                    bloodworkerror = True

                ElseIf BusinessRules.ShouldCheckSubsequentCertification And MostRecentWicStatus() = Enums.WicStatusCode.Child And BloodworkFoundForCertification() And HasAnemia() And Not TwoYearsOrOlder() Then
                    'case 14
                    LogItem = New LogItem()
                    LogItem.EventText = mResourceManager.GetString(10178).Replace("NL", vbCrLf)
                    ErrorLog.Add(LogItem)
                    ErrorCount = ErrorCount + 1
                    bloodworkerror = True

                ElseIf BusinessRules.ShouldCheckSubsequentCertification And MostRecentWicStatus() = Enums.WicStatusCode.Child And BloodworkFoundForCertification() And HasAnemiaRegardlessOfCertification() And (TwoYearsOrOlder() And Not HasBloodworkContactsForLastYear()) Then
                    'case15
                    LogItem = New LogItem()
                    LogItem.EventText = mResourceManager.GetString(10178).Replace("NL", vbCrLf)
                    ErrorLog.Add(LogItem)
                    ErrorCount = ErrorCount + 1
                    bloodworkerror = True

                ElseIf BusinessRules.ShouldCheckSubsequentCertification And MostRecentWicStatus() = Enums.WicStatusCode.Child And BloodworkFoundForCertification() And HasAnemia() And TwoYearsOrOlder() Then
                    'case 16
                    LogItem = New LogItem()
                    LogItem.EventText = mResourceManager.GetString(10178).Replace("NL", vbCrLf)
                    ErrorLog.Add(LogItem)
                    ErrorCount = ErrorCount + 1
                    bloodworkerror = True

                ElseIf BusinessRules.ShouldCheckSubsequentCertification And MostRecentWicStatus() = Enums.WicStatusCode.Child And BloodworkFoundForCertification() And HasAnemiaRegardlessOfCertification() And TwoYearsOrOlder() Then
                    'case 17
                    LogItem = New LogItem()
                    LogItem.EventText = mResourceManager.GetString(10178).Replace("NL", vbCrLf)
                    ErrorLog.Add(LogItem)
                    ErrorCount = ErrorCount + 1
                    bloodworkerror = True

                ElseIf Not BusinessRules.ShouldCheckSubsequentCertification And MostRecentWicStatus() = Enums.WicStatusCode.Child And BloodworkFoundForPriorCertification() Then
                    'case 13
                    LogItem = New LogItem()
                    LogItem.EventText = mResourceManager.GetString(10178).Replace("NL", vbCrLf)
                    ErrorLog.Add(LogItem)
                    ErrorCount = ErrorCount + 1
                    bloodworkerror = True

                End If


                If Participant.Certification.WicStatusCode = Enums.WicStatusCode.Child Then
                    ' Reached only if no child error was logged above. With subsequent checking
                    ' off, bloodwork 90 or more days old gets its own message.
                    If Not bloodworkerror AndAlso (Not BusinessRules.ShouldCheckSubsequentCertification() And IsBloodwork90DaysOrMoreOlder()) Then
                        LogItem = New LogItem()
                        LogItem.EventText = mResourceManager.GetString(10179).Replace("NL", vbCrLf)
                        ErrorLog.Add(LogItem)
                        ErrorCount = ErrorCount + 1
                        ' Setting the flag here stops the next check from adding a second message
                        ' for the same child.
                        bloodworkerror = True
                    End If

                    ' With subsequent checking on, the existence of bloodwork records triggers a
                    ' separate message.
                    If Not bloodworkerror AndAlso (BusinessRules.ShouldCheckSubsequentCertification And HasBloodworkRecords()) Then
                        LogItem = New LogItem()
                        LogItem.EventText = mResourceManager.GetString(10180).Replace("NL", vbCrLf)
                        ErrorLog.Add(LogItem)
                        ErrorCount = ErrorCount + 1
                        bloodworkerror = True
                    End If
                End If
            End If
        End If


        'Checks Health Information
        '===========================
        'error is displayed for child or infant
        If Participant.Member IsNot Nothing AndAlso (Participant.Certification.WicStatusCode = Enums.WicStatusCode.Child Or Participant.Certification.WicStatusCode = Enums.WicStatusCode.Infant) AndAlso Not (Participant.CertHistoryControl.IsHealthInfoEntered) Then
            LogItem = New LogItem()
            LogItem.EventText = mResourceManager.GetString(10181).Replace("NL", vbCrLf)
            ErrorLog.Add(LogItem)
            ErrorCount = ErrorCount + 1
        End If

        'error is displayed for pregnant
        If Participant.Member IsNot Nothing AndAlso Participant.Certification.WicStatusCode = Enums.WicStatusCode.Pregnant AndAlso Not (Participant.CertHistoryControl.IsHealthInfoEntered) Then
            LogItem = New LogItem()
            LogItem.EventText = mResourceManager.GetString(10182).Replace("NL", vbCrLf)
            ErrorLog.Add(LogItem)
            ErrorCount = ErrorCount + 1
        End If

        'error is displayed for breastfeeding or non-breastfeeding 
        If Participant.Member IsNot Nothing AndAlso (Participant.Certification.WicStatusCode = Enums.WicStatusCode.BreastFeeding Or Participant.Certification.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding) AndAlso Not (Participant.CertHistoryControl.IsHealthInfoEntered) Then
            LogItem = New LogItem()
            LogItem.EventText = mResourceManager.GetString(10183).Replace("NL", vbCrLf)
            ErrorLog.Add(LogItem)
            ErrorCount = ErrorCount + 1
        End If

        'Checks Postpartum Information
        '===========================
        If (Participant.Certification.WicStatusCode = Enums.WicStatusCode.BreastFeeding Or Participant.Certification.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding) AndAlso Participant.Postpartum IsNot Nothing Then
            If Not DoesPostpartumInfantExists() Then
                LogItem = New LogItem()
                LogItem.EventText = mResourceManager.GetString(10184).Replace("NL", vbCrLf)
                ErrorLog.Add(LogItem)
                ErrorCount = ErrorCount + 1
            End If
        End If

        'Checks Vena information
        '=========================

        If Not BusinessRules.GetVENAIsRequired Then
            'intentional donothing
        Else
            ' OrElse skips the service call when there are no VENA contacts. Otherwise the service
            ' is asked whether a nutrition assessment exists for this StateWicId and certification
            ' start date.
            If Participant.VenaContacts.Count = 0 OrElse Not CurrentVenaContactExist() Then
                LogItem = New LogItem()
                LogItem.EventText = ResourceManager.GetString(10581, Nothing).Replace("NL", vbCrLf)
                ErrorLog.Add(LogItem)
                ErrorCount = ErrorCount + 1
            ElseIf GetVenaContactMismatch() Then
                LogItem = New LogItem()
                LogItem.EventText = ResourceManager.GetString(10712, Nothing)
                ErrorLog.Add(LogItem)
                ErrorCount = ErrorCount + 1
            End If
        End If

        'Checks Risk factor information
        '=========================================
        If Not HasAtleastOneRiskFactor() Then
            LogItem = New LogItem()
            LogItem.EventText = mResourceManager.GetString(10185).Replace("NL", vbCrLf)
            ErrorLog.Add(LogItem)
            ErrorCount = ErrorCount + 1
        End If
        If Not HasAtleastOneReferral() Then
            'Checks Referral information 
            '=========================================
            LogItem = New LogItem()
            LogItem.EventText = mResourceManager.GetString(10186).Replace("NL", vbCrLf)
            ErrorLog.Add(LogItem)
            ErrorCount = ErrorCount + 1
        End If

        'Checks Clinic Nutrition Education information
        '=================================================
        If BusinessRules.GetClnNutritionEducationIsRequired Then
            ' Or evaluates both sides. The error is logged if the history control reports no
            ' nutrition education, or if no education contact falls on or after the certification
            ' start.
            If Not (Participant.CertHistoryControl.IsNutritionEducationEntered) Or Not IsNutritionEducationEntered() Then
                LogItem = New LogItem()
                LogItem.EventText = mResourceManager.GetString(10187).Replace("NL", vbCrLf)
                ErrorLog.Add(LogItem)
                ErrorCount = ErrorCount + 1
            End If
        End If

        'Checks SOAP information
        '=========================
        If BusinessRules.GetClnSOAPIsrequired = True Then
            ' This uses mParticipant rather than Participant to read the SOAP-notes flag.
            If mParticipant.CertHistoryControl.IsSOAPNotesEntered = False Then
                LogItem = New LogItem()
                LogItem.EventText = mResourceManager.GetString(10188).Replace("NL", vbCrLf)
                ErrorLog.Add(LogItem)
                ErrorCount = ErrorCount + 1
            End If
        End If

        'If there are errors then display all the errors in the Event Log - Review Certification for Errors
        '=====================================================================================
        If ErrorLog.Count > 1 Then
            LogItem = New LogItem()
            ' "XX" becomes the number of real errors. Example: three failed checks give ErrorCount
            ' 4, so the summary reads 3, and the log shown then holds five items (heading, three
            ' errors, summary).
            LogItem.EventText = mResourceManager.GetString(10189).Replace("XX", CStr(ErrorCount - 1)).Replace("NL", vbCrLf)
            ErrorLog.Add(LogItem)

            Dim ScreenViewLogPopup As New frmViewLog
            ScreenViewLogPopup.Text = ReviewCertificationToolText
            ScreenViewLogPopup.TextToDisplay = ErrorLog.ToString
            ScreenViewLogPopup.CallingModule = CallingModuleTypeEnum.CertificationGuidedScript
            ScreenViewLogPopup.CallingProcess = "E"
            ScreenViewLogPopup.AgencyId = mParticipant.Member.AgencyId
            ScreenViewLogPopup.ClinicId = mParticipant.Member.ClinicId
            ' ShowDialog blocks until the user closes the log window; only then is False returned.
            ScreenViewLogPopup.ShowDialog()

            If ErrorLog.Count > 1 Then
                Return False
            End If
        Else
            ' No problems were found, so the user is told the information is correct and the
            ' method returns True.
            MsgBox(CertificationInfoCorrect, MsgBoxStyle.Exclamation, MessageBoxCaption)
            Return True
        End If

        Return ReturnValue

    End Function

    ''' <summary>
    ''' Returns True for any identification proof code other than "X", including an empty one.
    ''' Returns False when the member is Nothing.
    ''' </summary>
    Private Function IsIdentificationProofEntered() As Boolean

        If Participant.Member IsNot Nothing Then
            If Not Participant.Member.IdentificationProofCode = "X" Then
                Return True
            Else
                Return False
            End If
        End If

        Return False

    End Function

    Private Function IsResidencyProofEntered() As Boolean

        ' A homeless household counts as residency proof whatever the member's code. Otherwise the
        ' rule is the same as for ID: any code other than "X" passes, and a missing member fails.
        If Participant.Household IsNot Nothing AndAlso Participant.Household.IsHomeless Then
            Return True
        ElseIf Participant.Member IsNot Nothing Then
            If Not Participant.Member.ResidencyProofCode = "X" Then
                Return True
            Else
                Return False
            End If
        End If

        Return False

    End Function

    ''' <summary>
    ''' True only when the anthropometric contacts hold a recent contact for the certification start
    ''' date, as returned by GetRecentAnthropcontactForCertification. An empty collection or a
    ''' missing certification gives False without a lookup.
    ''' </summary>
    Private Function IsRecentHeightWeight() As Boolean
        If Participant.Certification IsNot Nothing Then

            If Participant.AnthropContacts.Count > 0 Then
                Dim ac As AnthropContact = Participant.AnthropContacts.GetRecentAnthropcontactForCertification(mParticipant.Certification.StartDate)

                If ac IsNot Nothing Then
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
    ''' Scans the certification risk factors and stops at the first with code "503". A missing
    ''' collection or no match returns False.
    ''' </summary>
    Private Function HasPresumptiveEligibility() As Boolean
        Dim EligibleForWIC As Boolean = False
        If Participant.CertificationRiskFactors IsNot Nothing Then
            For Each R As WIC.Participant.RiskFactor In Participant.CertificationRiskFactors

                If R.RiskFactorCode = "503" Then
                    EligibleForWIC = True
                    Exit For
                End If
            Next
        End If
        Return EligibleForWIC
    End Function

    ''' <summary>
    ''' Requires both a Postpartum record and a non-empty PostPartumInfants collection.
    ''' </summary>
    Private Function DoesPostpartumInfantExists() As Boolean
        If Participant.Postpartum IsNot Nothing AndAlso Participant.PostPartumInfants.Count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' A risk factor may come from two sources. First, when VENA contacts exist, the service is
    ''' asked whether the nutrition assessment for this certification start has risk factors; a True
    ''' answer ends the search.
    ''' </summary>
    Private Function HasAtleastOneRiskFactor() As Boolean
        'new code is added for VENA nutriiton page 
        'if VENA assessment has risk factors return true
        If mParticipant.VenaContacts.Count > 0 Then
            Dim ReturnValue As Boolean
            ReturnValue = ServiceAgents.Instance.ParticipantServicesAgent.GetNutritionAssessmentHasRiskFactors(mParticipant.StateWicId, mParticipant.Certification.StartDate, Date.MinValue)
            If ReturnValue = True Then
                Return True
            End If

        End If

        ' Otherwise the certification risk factors are filtered on CertificationId equal to the
        ' current certification. A match counts, so factors from other certifications in the
        ' collection are ignored.
        If Not Participant.CertificationRiskFactors Is Nothing Then
            Dim CertRiskFactorsFilters As New Filters
            CertRiskFactorsFilters.Add(New Filter("CertificationId", OperatorType.Equal, Participant.Certification.CertificationId), ComparerType.And)
            If Participant.CertificationRiskFactors.Contains(CertRiskFactorsFilters) Then
                CertRiskFactorsFilters = Nothing
                Return True
            End If
        End If
        Return False
    End Function

    Private Function CurrentVenaContactExist() As Boolean
        ' Asks the participant services agent whether a nutrition assessment exists for this
        ' StateWicId and certification start date; ReviewCertification combines the result with
        ' the VENA contact count.
        Return ServiceAgents.Instance.ParticipantServicesAgent.GetNutritionAssessmentExists(mParticipant.StateWicId, mParticipant.Certification.StartDate, Date.MinValue)
    End Function

    Private Function GetVenaContactMismatch() As Boolean
        ' Passes the participant's status, age category and both breastfeeding amounts, so the
        ' service can compare the assessment with the certification's current values.
        Return ServiceAgents.Instance.ParticipantServicesAgent.GetNutritionAssessmentMismatchesCertification(Participant.StateWicId, Participant.Certification.StartDate, Participant.WicStatus, Participant.AgeCategory, Participant.AmountBreastfeeding1, Participant.AmountBreastfeeding2)
    End Function

    ''' <summary>
    ''' Only referrals dated on or after the certification start count. When the collection is
    ''' missing, empty or has no such referral, no Return runs and the Boolean default False is
    ''' returned.
    ''' </summary>
    Private Function HasAtleastOneReferral() As Boolean
        If Participant.ReferralContactListItems IsNot Nothing AndAlso Participant.ReferralContactListItems.Count > 0 Then
            Dim ReferralFilters As New Filters
            Dim ReferralItems As ReferralContactListItems
            ReferralFilters.Add(New Filter("ReferralDate", OperatorType.GreaterThanOrEqual, Participant.Certification.StartDate), ComparerType.And)
            ' Search returns the matching subset, which is cast back to ReferralContactListItems
            ' so that its Count can be read.
            ReferralItems = CType(Participant.ReferralContactListItems.Search(ReferralFilters), ReferralContactListItems)
            If ReferralItems.Count > 0 Then
                Return True
            End If
        End If
    End Function

    Private Function IsNutritionEducationEntered() As Boolean

        If Participant.EducationContacts IsNot Nothing Then

            If Participant.Certification IsNot Nothing Then

                For Each ec As EducationContact In Participant.EducationContacts

                    ' The first education contact dated on or after the certification start
                    ' returns True. Earlier contacts are ignored, and if none qualify the loop
                    ' ends and falls to the False below.
                    If ec.ContactDate >= Participant.Certification.StartDate Then

                        Return True

                    End If

                Next

            End If

            Return False

        End If

    End Function

#End Region

End Class
