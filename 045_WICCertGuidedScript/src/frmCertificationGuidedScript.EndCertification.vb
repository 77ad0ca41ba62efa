' Ends a guided certification for the participant loaded in this form. It first screens for
' reasons to end eligibility and lets staff confirm or cancel marking the applicant ineligible. It
' then either places the applicant on a waiting list and prints a notice, or assigns a priority
' and opens the certify dialog, captures signatures and offers other household members who still
' need certification. EndCertification drives this flow and relies on WarnOfIneligibility leaving
' mUserSelection blank when no dialog was shown, "O" after a confirmed dialog and "C" after a
' cancel. A numerically lower priority code counts as a higher priority. Several helpers sort the
' participant's shared BloodworkItems collection in place.
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess


Imports WIC.Shared.Security
Imports WIC.Shared.Settings
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports WIC.ServiceAgents
Imports WIC.LocalCache
Imports WIC.Reporting
Imports WIC.Windows.Common
Imports WIC.Windows.Participant
Imports WIC.Windows.Reporting
Imports WIC.Shared
Imports WIC.FoodInstruments
Imports WIC.Windows.FoodInstruments
Imports WIC.Windows.Calendar
Imports System.Data.SqlClient
Imports System.Data

Partial Public Class frmCertificationGuidedScript
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Member Variable Declarations"

    'RiskFactorReference is defined just like RiskFactor, 
    'which represents risk factor selected for a certification. 

#End Region

#Region "Private Constants"

#End Region

#Region "Private Functions"

    ''' <summary>
    ''' Returns True only when the user cancels the dialog for a reason found by the checks below.
    ''' Every other path falls off the end and returns False. Callers therefore also read
    ''' mUserSelection ("" when no dialog was shown, "O" when confirmed, "C" when cancelled) to tell
    ''' the outcomes apart.
    ''' </summary>
    Private Function WarnOfIneligibility() As Boolean

        'This function checks if participant is categorically eligible.  
        'If not, the user gets the option to reset the eligibility status to "child" if overage or 
        'the applicant is determined income ineligible.

        Dim reasonCode As String = String.Empty
        ' eligible is set True when a reason to end eligibility is found and stays False when none
        ' is; reasonCode holds the code of the last reason found.
        Dim eligible As Boolean
        Dim childAgeInMonths As Double
        Dim breastFeedingRemovalInDays As Integer
        Dim nonBreastFeedingRemovalInMonths As Double
        Dim issuanceStates As Dictionary
        Dim issuanceState As DictionaryListItems
        Dim i As Integer
        Dim dlg As frmMarkApplicantIneligible
        Dim dlgcaptureStaffESign As frmCaptureStaffESignature 'UAT-4059
        ' Cleared first, so EndCertification can tell that no dialog was shown when it is still
        ' empty after this function returns.
        mUserSelection = ""

        If Not Me.Participant.Member Is Nothing Then
            ' The checks run only when a member is loaded and has a non-zero pending certification
            ' id. Otherwise nothing is flagged, and only a reason code already stored on the
            ' certification can raise a prompt.
            If Me.Participant.Member.PendingCertificationId <> 0 Then

                ' Income is tested only for applicants who are not adjunctively eligible, and an
                ' over-income result is flagged as reason "3". This check needs no "Not eligible"
                ' guard because it runs first.
                If Not IsAdjunctivelyEligible(Me.Participant) Then
                    If (IsOverIncome(Me.Participant)) Then
                        eligible = True
                        reasonCode = CStr(3)

                    End If
                End If

                ' The child age check has no "Not eligible" guard, so an over-income child aged 60
                ' months or more has reason "3" replaced by "1".
                If (Me.Participant.Certification.WicStatusCode = Enums.WicStatusCode.Child) Then
                    If (Me.Participant.Member.DateOfBirth <> Nothing) Then
                        ' Example: a child born 61 months before today gives 61 and is flagged,
                        ' while 59 months is not. The check is skipped when no date of birth is
                        ' recorded.
                        childAgeInMonths = GetAgeInMonths(Me.Participant.Member.DateOfBirth, Date.Today)
                        If childAgeInMonths >= 60 Then
                            eligible = True
                            reasonCode = "1"
                        End If
                    End If
                End If

                ' Breastfeeding women are flagged with reason "1" once 365 or more days have
                ' passed since the actual delivery date, for example 400 days. The check is
                ' skipped if an earlier check already flagged the participant or no delivery date
                ' is recorded.
                If ((Me.Participant.Postpartum IsNot Nothing) And (Not eligible)) And (mParticipant.Certification.WicStatusCode = Enums.WicStatusCode.BreastFeeding) Then
                    If (Me.Participant.Postpartum.ActualDeliveryDate <> Nothing) Then
                        breastFeedingRemovalInDays = DateDiff(DateInterval.Day, Me.Participant.Postpartum.ActualDeliveryDate, Date.Today)
                        If breastFeedingRemovalInDays >= 365 Then
                            eligible = True
                            reasonCode = "1"
                        End If

                    End If
                End If

                ' Non-breastfeeding women are flagged with reason "1" once MonthDiff gives 6 or
                ' more months since delivery, a shorter window than the one for breastfeeding.
                If ((Me.Participant.Postpartum IsNot Nothing) And (Not eligible)) And (mParticipant.Certification.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding) Then
                    If (Me.Participant.Postpartum.ActualDeliveryDate <> Nothing) Then
                        nonBreastFeedingRemovalInMonths = WIC.Common.Utilities.MonthDiff(Me.Participant.Postpartum.ActualDeliveryDate, Date.Today)
                        If nonBreastFeedingRemovalInMonths >= 6 Then
                            eligible = True
                            reasonCode = "1"
                        End If
                    End If
                End If

                ' The no-risk-factor rule (reason "4") applies only when EndCertification has set
                ' mIsInvokedFromEndCert, and only when the risk-factor collection is loaded but
                ' holds no items.
                If ((mIsInvokedFromEndCert) AndAlso (Me.Participant.CertificationRiskFactors IsNot Nothing)) Then
                    If (Not eligible) Then


                        If (Me.Participant.CertificationRiskFactors.Count = 0) Then
                            eligible = True
                            reasonCode = "4"

                        End If
                    End If
                End If

                ' Residency check: the participant is flagged with reason "2" up front. The flag
                ' is cleared as soon as the household State equals the ExternalID of any
                ' issuance-state dictionary item, so only a state absent from that list stays
                ' flagged.
                If ((Me.Participant.Household IsNot Nothing)) Then
                    If (Not eligible) Then
                        eligible = True
                        reasonCode = "2"

                        issuanceStates = New Dictionary
                        issuanceState = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.IssuanceState, False, False)

                        For i = 0 To issuanceState.Count - 1
                            If (Me.Participant.Household.State = issuanceState(i).ExternalID) Then
                                eligible = False
                                reasonCode = ""
                                Exit For
                            End If
                        Next

                        issuanceState = Nothing
                    End If
                End If
            End If

        End If
        ' When no new reason was found, a reason code already stored on the certification still
        ' opens the ineligibility dialog with that code. A blank stored code leaves mUserSelection
        ' empty.
        If (Not eligible) Then
            If (mParticipant.Certification.IneligibleReasonCode.Trim <> "") Then
                dlg = New frmMarkApplicantIneligible
                dlg.ReasonCode = mParticipant.Certification.IneligibleReasonCode
                dlg.Participant = mParticipant
                ' On OK the dialog's participant replaces this form's participant, this form's
                ' DialogResult becomes OK and "O" is recorded. Any other result records "C".
                If (dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                    Me.Participant = dlg.Participant
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    mUserSelection = "O"
                Else
                    mUserSelection = "C"
                End If
                dlg.Dispose()


                'UAT-4059
                If mUserSelection = "O" AndAlso BusinessRules.GetClnCaptureStaffSignature Then
                    dlgcaptureStaffESign = New frmCaptureStaffESignature()
                    dlgcaptureStaffESign.CertificationId = mParticipant.Certification.CertificationId
                    dlgcaptureStaffESign.ShowDialog()
                    dlgcaptureStaffESign.Dispose()
                End If
                'UAT-4059

            End If
        End If

        ' Preset to "C" so that a flagged reason always leaves mUserSelection non-empty, which
        ' keeps EndCertification from opening the certify dialog.
        If eligible Then mUserSelection = "C"
        'Prompt only if the certification is due to other conditions 
        If (eligible) And (reasonCode <> String.Empty) Then
            dlg = New frmMarkApplicantIneligible
            dlg.ReasonCode = reasonCode
            dlg.Participant = Me.Participant
            ' OK keeps the dialog's changes and records "O", which makes EndCertification close
            ' the form.
            If (dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                Me.Participant = dlg.Participant
                dlg.Dispose()
                mUserSelection = "O"
            Else
                ' Cancel records "C", clears any reason code stored on the certification and
                ' returns True. This skips the staff signature below and leaves the guided script
                ' open.
                mUserSelection = "C"
                Me.Participant.Certification.IneligibleReasonCode = ""
                dlg.Dispose()
                Return True
            End If


            'UAT-4059
            If BusinessRules.GetClnCaptureStaffSignature Then
                dlgcaptureStaffESign = New frmCaptureStaffESignature()
                dlgcaptureStaffESign.CertificationId = mParticipant.Certification.CertificationId
                dlgcaptureStaffESign.ShowDialog()
                dlgcaptureStaffESign.Dispose()
            End If
            'UAT-4059

        End If

    End Function

    ''' <summary>
    ''' Ends the certification once ReviewCertification passes and the ineligibility screening shows
    ''' no dialog. Then it either offers the waiting list, or sets the priority and opens the
    ''' certify dialog followed by signatures and the household-member step. isCalledFromIssueChecks
    ''' is only passed on to the certify dialog.
    ''' </summary>
    Private Sub EndCertification(Optional ByVal isCalledFromIssueChecks As Boolean = False)
        ' Must be set before WarnOfIneligibility runs so that its no-risk-factor rule applies;
        ' nothing in this file resets it.
        mIsInvokedFromEndCert = True
        ' Nothing happens unless ReviewCertification returns True.
        If (Me.ReviewCertification() = True) Then
            ' Certification goes ahead only when WarnOfIneligibility returned False and showed no
            ' dialog. A confirmed ineligibility ("O") just closes the form, and a cancel ("C")
            ' leaves it open.
            If ((Me.WarnOfIneligibility = False) And (mUserSelection.Trim.Length = 0)) Then   'don't do anything if they imd/lc is found index checks are false and user didnt click ok on warnofineligibility


                'Need to check waiting list criteria before calling the certify form if not eligible for vouchers
                'Otherwise user gets warned of vouchers available before getting a chance to exit out if not eligible for vouchers.
                If GetMaximumPriority() <> 0 AndAlso WIC.ServiceAgents.Instance.ParticipantServicesAgent.VerifyWaitingListCriteria(Me.Participant.Certification.WicStatusCode, Me.Participant.Member.DateOfBirth, Me.Participant.Member.HasVocDocument, Me.Participant.Member.StateWicId) Then
                    '5262 - Maximum Priority assigned to the participant should be displayed on the certification screen
                    '==============================================================================
                    If Not Me.Participant.Certification Is Nothing Then
                        ' The waiting-list path requires a non-zero maximum priority and the
                        ' service's waiting-list criteria for status, date of birth, VOC document
                        ' and state WIC id. Each GetMaximumPriority call queries the service
                        ' again.
                        Me.Participant.Certification.AssignedPriorityCode = GetMaximumPriority()
                        If Me.Participant.Certification.AssignedPriorityCode <> String.Empty Then
                            '==============================================================================
                            Dim frmCalcMaxPriority As New frmAddToWaitingList
                            ' Get the priority and pass it to WaitingListForm
                            frmCalcMaxPriority.Priority = Me.Participant.Certification.AssignedPriorityCode

                            ' Answering Yes saves a waiting-list entry stamped with the current
                            ' time, the assigned priority and the signed-in staff identity. Any
                            ' other answer goes on to certify the applicant instead.
                            If frmCalcMaxPriority.ShowDialog() = System.Windows.Forms.DialogResult.Yes Then
                                Dim waitingListEntry As New WIC.Participant.WaitingList

                                'Save waiting list information
                                waitingListEntry.StateWicId = Me.Participant.Member.StateWicId
                                waitingListEntry.AddedDate = Date.Now
                                waitingListEntry.Priority = Me.Participant.Certification.AssignedPriorityCode
                                waitingListEntry.ModifyUserId = ApplicationManager.CurrentStaffMember.Identity.Name
                                ' The entry returned by the service replaces the local one, and
                                ' its Priority is what the notice prints.
                                waitingListEntry = WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveWaitingList(waitingListEntry)

                                ' The printed notice is produced only when the waiting-list dialog
                                ' reports CreateWaitingList.
                                If (frmCalcMaxPriority.CreateWaitingList = True) Then
                                    Dim repParams() As ReportParameter
                                    Dim reportParam As New ReportParameter
                                    Dim municipalityName As String

                                    Dim passedAgencies As Agencies = New Agencies
                                    Dim thisAgency As New Agency
                                    Dim agencyid As String = ApplicationManager.CurrentStaffMember.Location.AgencyId
                                    Dim spanishInd As Boolean
                                    Dim countyMunicipalities As New LocalMunicipalities()
                                    Dim localMunicipalitiesTemp As New LocalMunicipalities()

                                    Dim locdata As WIC.LocalCache.LocalReferenceData
                                    locdata = New WIC.LocalCache.LocalReferenceData()
                                    ' Agencies come from the local reference cache. The staff
                                    ' member's location AgencyId picks the agency whose
                                    ' fair-hearing officer, address and phone go on the notice.
                                    locdata.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.Agencies, WIC.Utilities.Mapping.AgencyMapping.GetMappings(), passedAgencies, Nothing, False)

                                    'get the agency name from the state table
                                    For Each currentAgency As Agency In passedAgencies
                                        ' If no agency matches, thisAgency stays the newly created
                                        ' Agency, and its fields are what the notice receives.
                                        If currentAgency.AgencyId = agencyid Then
                                            thisAgency = currentAgency
                                            Exit For
                                        End If
                                    Next

                                    ' Language preference code "A" selects the Spanish notice and
                                    ' title; every other code gets the English ones.
                                    If Me.Participant.Household.LanguagePreferenceCode = "A" Then
                                        spanishInd = True
                                    Else
                                        spanishInd = False
                                    End If

                                    ' The array length comes from ReportParameterCount, which must
                                    ' be at least 21 because indices 0 through 20 are filled
                                    ' below.
                                    repParams = CType(Array.CreateInstance(reportParam.GetType(), ReportParameterCount), ReportParameter())

                                    'Report paramaters
                                    '////////////////////////////////////////////////////////////////////////////////
                                    'State Name
                                    repParams(0) = New ReportParameter
                                    repParams(0).Name = "parStateName"
                                    repParams(0).Value = BusinessRules.GetReportHeading

                                    'Report Title
                                    repParams(1) = New ReportParameter
                                    repParams(1).Name = "parReportTitle"
                                    If Me.Participant.Household.LanguagePreferenceCode = "A" Then
                                        repParams(1).Value = "Aviso de Lista de Espera"
                                    Else
                                        repParams(1).Value = "Waiting List Notice"
                                    End If

                                    'First Name
                                    repParams(2) = New ReportParameter
                                    repParams(2).Name = "parFirstName"
                                    repParams(2).Value = Me.Participant.Member.FirstName

                                    'Middle Name
                                    repParams(3) = New ReportParameter
                                    repParams(3).Name = "parMiddleInitial"
                                    repParams(3).Value = Me.Participant.Member.MiddleInitial

                                    'Last Name
                                    repParams(4) = New ReportParameter
                                    repParams(4).Name = "parLastName"
                                    repParams(4).Value = Me.Participant.Member.LastName

                                    'Household Address
                                    repParams(5) = New ReportParameter
                                    repParams(5).Name = "parHouseholdAddress"
                                    repParams(5).Value = Me.Participant.Household.Address

                                    'Local Municipality
                                    repParams(6) = New ReportParameter
                                    repParams(6).Name = "parHouseholdCity"
                                    Dim filterCountycode As Filters

                                    ' Municipalities are loaded from the local cache and filtered
                                    ' by the household's county code. The first match's Name fills
                                    ' parHouseholdCity, or an empty string is used when the county
                                    ' has none.
                                    locdata.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.LocalMunicipalities, WIC.Utilities.Mapping.LocalMunicipalityMapping.GetMappings(), localMunicipalitiesTemp, Nothing, False)

                                    filterCountycode = New Filters
                                    filterCountycode.Add(New Filter("CountyCode", OperatorType.Equal, Me.Participant.Household.CountyCode), ComparerType.And)
                                    countyMunicipalities = CType(localMunicipalitiesTemp.Search(filterCountycode), LocalMunicipalities)

                                    If countyMunicipalities.Count > 0 Then
                                        municipalityName = countyMunicipalities(0).Name
                                    Else
                                        municipalityName = ""
                                    End If
                                    locdata = Nothing

                                    repParams(6).Value = municipalityName

                                    'Household State/Zip
                                    repParams(7) = New ReportParameter
                                    repParams(7).Name = "parHouseholdState"
                                    repParams(7).Value = Me.Participant.Household.State

                                    repParams(8) = New ReportParameter
                                    repParams(8).Name = "parHouseholdZip"
                                    repParams(8).Value = Me.Participant.Household.Zip

                                    'Telephone #
                                    repParams(9) = New ReportParameter
                                    repParams(9).Name = "parTelephone"
                                    repParams(9).Value = Me.Participant.Household.Telephone1

                                    'State WIC ID
                                    repParams(10) = New ReportParameter
                                    repParams(10).Name = "parStateWicId"
                                    repParams(10).Value = Me.Participant.Member.StateWicId

                                    'Gender
                                    repParams(11) = New ReportParameter
                                    repParams(11).Name = "parGender"
                                    ' The stored gender code is turned into its dictionary
                                    ' description for the notice.
                                    repParams(11).Value = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.Gender, Me.Participant.Member.GenderCode, False)

                                    'Waiting List Priority
                                    repParams(12) = New ReportParameter
                                    repParams(12).Name = "parPriority"
                                    repParams(12).Value = waitingListEntry.Priority

                                    'Fair Hearing Officer Name
                                    repParams(13) = New ReportParameter
                                    repParams(13).Name = "parOfficerName"
                                    repParams(13).Value = thisAgency.FairHearingOfficerName

                                    'Agency Name
                                    repParams(14) = New ReportParameter
                                    repParams(14).Name = "parAgencyName"
                                    repParams(14).Value = thisAgency.Name

                                    repParams(15) = New ReportParameter
                                    repParams(15).Name = "parAgencyCity"
                                    repParams(15).Value = thisAgency.City
                                    repParams(16) = New ReportParameter
                                    repParams(16).Name = "parAgencyZip"
                                    repParams(16).Value = thisAgency.Zip

                                    'Agency Telephone Number
                                    repParams(17) = New ReportParameter
                                    repParams(17).Name = "parOfficerTelephone"
                                    repParams(17).Value = thisAgency.Telephone

                                    'Agency Address 
                                    repParams(18) = New ReportParameter
                                    repParams(18).Name = "parAgencyAddress"
                                    repParams(18).Value = thisAgency.Address

                                    'Agency State  
                                    repParams(19) = New ReportParameter
                                    repParams(19).Name = "parAgencyState"
                                    repParams(19).Value = thisAgency.StateCD

                                    'State Profile
                                    repParams(20) = New ReportParameter
                                    repParams(20).Name = "parStateProfile"
                                    Dim profile As New WIC.Common.StateProfile
                                    ' The state profile is fetched from the service, and only its
                                    ' Name is used.
                                    profile = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetStateProfile
                                    repParams(20).Value = profile.Name

                                    waitingListEntry.StateWicId = Me.Participant.Member.StateWicId
                                    ' The notice goes straight to the document printer as one
                                    ' copy, portrait and duplex, in the language chosen above.
                                    ReportManager.SendReportToPrinter(New WaitingListNoticeDocumentReportDefinition(waitingListEntry, repParams, spanishInd), PrinterType.DocumentPrinter, 1, PaperOrientation.Portrait, DuplexSetting.Duplex)

                                    reportParam = Nothing
                                    passedAgencies = Nothing
                                    repParams = Nothing
                                    thisAgency = Nothing
                                End If

                            Else
                                '==============================================================================
                                '5262 - Maximum Priority assigned to the participant should be displayed on the certification screen
                                Me.Participant.Certification.AssignedPriorityCode = GetMaximumPriority()
                                '==============================================================================
                                Dim frmCertify As New frmCertifyApplicant
                                ' When staff decline the waiting list, the certify dialog opens
                                ' with this form's recertification flag, issue-checks flag and
                                ' service site.
                                frmCertify.InRecertification = Me.InRecertification
                                frmCertify.Participant = Me.Participant
                                frmCertify.IsInvokedFromIssueChecks = isCalledFromIssueChecks
                                'If called from Issued TABE/Diet Plan, this will have the Service Site where certification happened
                                frmCertify.ServiceSite = mServiceSite
                                ' OK keeps the certified participant and sets mApplicantCertified.
                                ' Unlike the path without a waiting list, no signatures are
                                ' captured here.
                                If frmCertify.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                                    Me.Participant = frmCertify.Participant
                                    mApplicantCertified = True
                                End If
                                frmCertify.Dispose()
                                'ensure all other members of household are certified
                                'if note then present list for selection to user
                                Me.WorkWithAnotherHouseholdMember()
                            End If
                            ' Both waiting-list answers end by closing this form.
                            frmCalcMaxPriority.Dispose()
                            Me.Close()

                        End If

                    End If


                Else

                    '5262 - Maximum Priority assigned to the participant should be displayed on the certification screen
                    Me.Participant.Certification.AssignedPriorityCode = GetMaximumPriority()
                    '==============================================================================
                    Dim frmcert As frmCertifyApplicant
                    Dim riskFactorRef As RiskFactorReference
                    Dim certRiskFactor As RiskFactor

                    Dim riskFactorsProxy As RiskFactorReferences

                    'RiskFactor is present in the Certification
                    'RiskFactorReference - Retrieved from sp - 641117 - risk factors available
                    'Risk factor code will be same for both riskfactor & reference

                    Dim priorityCode As Short = 0
                    Dim mngr As ParticipantManager

                    ' Reference risk factors are fetched for the member's status and date of
                    ' birth. Each certification risk factor matched by code contributes its
                    ' reference priority, and priorityCode keeps the smallest one; for example,
                    ' matches with priorities 4 and 2 give 2.
                    riskFactorsProxy = New RiskFactorReferences
                    mngr = New ParticipantManager

                    'To Retrieve all the risk factors by age category code
                    riskFactorsProxy = ServiceAgents.Instance.ParticipantServicesAgent.GetRiskFactorReferences(Me.Participant.Member.WicStatusCode, "", "", Me.Participant.Member.DateOfBirth)

                    'Retrieve No of risk factors present in the Certification (certification_risk_factor table)
                    For Each certRiskFactor In Me.Participant.CertificationRiskFactors
                        'For each risk factor present in Certification
                        For Each riskFactorRef In riskFactorsProxy
                            'check whether the risk factor code in certification is same as Risk factor in reference data
                            If certRiskFactor.RiskFactorCode = riskFactorRef.RiskFactorCode Then
                                'check for the highest priority code

                                If priorityCode = 0 Then
                                    'If it is first iteration
                                    priorityCode = CShort(riskFactorRef.PriorityCode)
                                ElseIf priorityCode > riskFactorRef.PriorityCode Then
                                    'If it is greater than first iteration
                                    priorityCode = CShort(riskFactorRef.PriorityCode)
                                End If

                            End If
                        Next
                    Next

                    ' A blank or "0" priority falls back to "6", so the comparison below always
                    ' has a value to compare.
                    If Me.Participant.Certification.AssignedPriorityCode = "" OrElse Me.Participant.Certification.AssignedPriorityCode = "0" Then
                        ' "6" is the fallback used when GetMaximumPriority found nothing, since
                        ' its 0 result becomes "0".
                        Me.Participant.Certification.AssignedPriorityCode = "6"
                    End If

                    'If found the date and the condition is true
                    If (priorityCode > 0) And (Me.Participant.Certification.AssignedPriorityCode >= priorityCode) Then
                        ' The lower number wins, with the string compared numerically. An assigned
                        ' "6" and a priorityCode of 3 give 3, while an assigned "2" and a
                        ' priorityCode of 3 stay at "2".
                        Me.Participant.Certification.AssignedPriorityCode = priorityCode
                    End If

                    frmcert = New frmCertifyApplicant
                    frmcert.Participant = Me.Participant
                    frmcert.InRecertification = Me.InRecertification
                    frmcert.IsInvokedFromIssueChecks = isCalledFromIssueChecks
                    'If called from Issued TABE/Diet Plan, this will have the Service Site where certification happened
                    frmcert.ServiceSite = mServiceSite
                    ' OK keeps the certified participant. Cancel disposes the dialog and exits
                    ' without closing this form or offering other members, and any other result
                    ' falls through.
                    If frmcert.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        Me.Participant = frmcert.Participant
                        mApplicantCertified = True
                    ElseIf frmcert.DialogResult = System.Windows.Forms.DialogResult.Cancel Then
                        frmcert.Dispose()
                        Exit Sub
                    End If

                    frmcert.Dispose()
                    ' mApplicantCertified is not reset in this method, so signatures are captured
                    ' whenever it is True, including when it was set before this call.
                    If mApplicantCertified Then
                        Dim dlgCaptureSignature As New frmCaptureSignature
                        ' The participant signature dialog receives the name built from first
                        ' name, middle initial and last name, plus the state WIC id and
                        ' certification id.
                        dlgCaptureSignature.ParticipantName = WIC.Common.Utilities.BuildParticipantNameWithPeriod(mParticipant.Member.FirstName, mParticipant.Member.MiddleInitial, mParticipant.Member.LastName)
                        dlgCaptureSignature.StateWicId = mParticipant.Member.StateWicId
                        dlgCaptureSignature.CertificationId = mParticipant.Certification.CertificationId
                        dlgCaptureSignature.ShowDialog()
                        dlgCaptureSignature.Dispose()

                        'UAT-4059
                        If BusinessRules.GetClnCaptureStaffSignature Then
                            Dim dlgcaptureStaffESign As New frmCaptureStaffESignature()
                            dlgcaptureStaffESign.CertificationId = mParticipant.Certification.CertificationId
                            ' This staff e-signature also receives the HouseholdId, unlike the
                            ' prompts in WarnOfIneligibility.
                            dlgcaptureStaffESign.HouseholdId = mParticipant.Member.HouseholdId
                            dlgcaptureStaffESign.ShowDialog()
                            dlgcaptureStaffESign.Dispose()
                        End If
                        'UAT-4059
                    End If
                    'ensure all other members of household are certified
                    'if note then present list for selection to user
                    Me.WorkWithAnotherHouseholdMember()
                    ' Closes the guided script after the household-member step, even when that
                    ' step has already closed it.
                    Me.Close()
                End If

            ElseIf (mUserSelection = "O") Then

                ' A confirmed ineligibility closes the guided script without certifying.
                Me.Close()

            End If

        End If

    End Sub


    ''' <summary>
    ''' Fetches the household's other members and offers, in a selector dialog, those whose
    ''' certification is not current. Choosing one closes this form and marks the participant folder
    ''' for closing.
    ''' </summary>
    Private Sub WorkWithAnotherHouseholdMember()
        Try
            Dim otherHouseHoldMemberItems As HouseHoldMemberItems
            otherHouseHoldMemberItems = ServiceAgents.Instance.ParticipantServicesAgent.GetOtherHouseHoldMembers(Me.Participant.Member.StateWicId, Me.Participant.Member.HouseholdId, False)

            ' With no other members at all, the resource message 10031 is shown instead. When
            ' other members exist but all are currently certified, nothing is shown.
            If (otherHouseHoldMemberItems.Count > 0) Then

                Dim houseHoldMemberItemsProxy As New HouseHoldMemberItems
                For Each otherHouseHoldMemberItem As HouseHoldMemberItem In otherHouseHoldMemberItems
                    ' A member is offered unless their certification is current: it started on or
                    ' before today, ends on or after today, has no termination or ineligible date,
                    ' and starts on or before its effective date. Example: a certification that
                    ' ended yesterday makes the member selectable.
                    If Not (otherHouseHoldMemberItem.CertStartDate <= Date.Today And _
                                otherHouseHoldMemberItem.CertEndDate >= Date.Today And _
                                otherHouseHoldMemberItem.CertTermDate = Nothing And _
                                otherHouseHoldMemberItem.CertIneligibleDate = Nothing And _
                                otherHouseHoldMemberItem.CertStartDate <= otherHouseHoldMemberItem.CertEffectiveDate) Then
                        houseHoldMemberItemsProxy.Add(otherHouseHoldMemberItem)
                    End If
                Next

                If (houseHoldMemberItemsProxy.Count > 0) Then

                    Dim schfrmSelectOtherMember As New frmSelectOtherMember
                    With schfrmSelectOtherMember
                        .InvokedFromCGS = True
                        .StateWicId = Me.Participant.Member.StateWicId
                        .HouseholdId = Me.Participant.Member.HouseholdId
                        .HouseholdMemberItems = houseHoldMemberItemsProxy
                    End With

                    ' OK in the selector sets CloseParticipantFolder and closes this form; the
                    ' selector is disposed either way.
                    If schfrmSelectOtherMember.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        Me.CloseParticipantFolder = True 'UAT 1268
                        Me.Close()
                    End If
                    schfrmSelectOtherMember.Dispose()
                    Exit Sub
                End If

            Else
                MsgBox(mResourceManager.GetString(10031D), MsgBoxStyle.OkOnly, Me.Text)
            End If
        Catch ex As System.Exception
            ' Any exception, including one from the service call, is reported through
            ' HandleException, and the method then returns normally.
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' True only when a recent anthropometric contact exists for the certification start date and
    ''' was measured more than 60 days before today. For example, 61 days gives True and exactly 60
    ''' gives False. No contacts, or none found, gives False.
    ''' </summary>
    Private Function IsHtWtDetailsEntered60DaysOlder() As Boolean
        Dim recentAnthroContact As AnthropContact
        If Not (Me.Participant.AnthropContacts Is Nothing) Then
            If Me.Participant.AnthropContacts.Count > 0 Then
                recentAnthroContact = Me.Participant.AnthropContacts.GetRecentAnthropcontactForCertification(mParticipant.Certification.StartDate)
                If Not (recentAnthroContact Is Nothing) Then
                    If DateDiff(DateInterval.Day, recentAnthroContact.MeasurementDate, Date.Today) > 60 Then
                        Return True
                    End If
                End If
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' True when MostRecent finds bloodwork relative to the certification start date. Otherwise it
    ''' falls through to the Boolean default, False.
    ''' </summary>
    Private Function IsRecentBloodwork() As Boolean
        Dim mostRecentBloodwork As Bloodwork
        If (Not Me.Participant.Certification Is Nothing) Then
            If (Me.Participant.BloodworkItems.Count > 0) Then
                ' The sort reorders the participant's shared BloodworkItems by result date, newest
                ' first, and other code reading the collection sees that order.
                Me.Participant.BloodworkItems.Sort("ResultDate", SortDirection.Descending)

                mostRecentBloodwork = Me.Participant.BloodworkItems.MostRecent(mParticipant.Certification.StartDate)
                If (Not mostRecentBloodwork Is Nothing) Then
                    Return True
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns the highest priority among the certification's risk factors, meaning the smallest
    ''' priority code. It returns 0 when there is no cached reference list or no matching risk
    ''' factor, and EndCertification treats 0 as "no waiting list".
    ''' </summary>
    Private Function GetMaximumPriority() As Integer

        If Not mRiskFactorReferences Is Nothing Then

            Dim riskFactorsProxy As RiskFactorReferences

            ' Intersects the cached mRiskFactorReferences with the certification's risk factors,
            ' fetched from the service by CertificationId on every call.
            riskFactorsProxy = mRiskFactorReferences.GetIntersection(ServiceAgents.Instance.ParticipantServicesAgent.GetCertificationRiskFactors(mParticipant.Certification.CertificationId), False, True)

            If Not riskFactorsProxy Is Nothing Then

                If (riskFactorsProxy.Count > 0) Then
                    ' After the ascending sort, the first item holds the smallest code; for
                    ' example, codes 4, 1 and 3 give 1.
                    riskFactorsProxy.Sort("PriorityCode", SortDirection.Ascending)
                    Return CInt(riskFactorsProxy(0).PriorityCode)

                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Shows the dictionary description of the member's issuance frequency. The label is left
    ''' unchanged when no member is loaded or the code is blank.
    ''' </summary>
    Private Sub LoadHouseholdMemberInfo()

        'Load Issuance mode
        If (Not Me.Participant.Member Is Nothing) Then
            If (Me.Participant.Member.IssuanceFrequencyCode <> String.Empty) Then
                lblIssuanceVal.Text = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.IssuanceFrequency, Me.Participant.Member.IssuanceFrequencyCode, False)
            End If
        End If

    End Sub

    Private Function MostRecentWicStatus() As String

        If Me.Participant.Certifications IsNot Nothing Then
            'all certifications for state wic id are down load 
            Dim certFilters As Filters = New Filters
            ' Returns the WicStatusCode of the certification whose id equals the member's
            ' CertificationId. It returns an empty string when the certification collection is
            ' missing or holds no such certification.
            certFilters.Add(New Filter("CertificationId", OperatorType.Equal, Me.Participant.Member.CertificationId), ComparerType.And)

            If Me.Participant.Certifications.Contains(certFilters) Then

                Dim searchCerts As New WIC.Participant.Certifications
                searchCerts = CType(Me.Participant.Certifications.Search(certFilters), WIC.Participant.Certifications)
                certFilters = Nothing

                If searchCerts.Count > 0 Then
                    Dim wicStatusCode As String = searchCerts(0).WicStatusCode
                    searchCerts = Nothing

                    Return wicStatusCode
                End If
            End If
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' Finds the start date of the certification matching the member's CertificationId, taking the
    ''' last match if several exist. Returns True if any bloodwork record carries that same
    ''' CertStartDate.
    ''' </summary>
    Private Function BloodworkFoundForCertification() As Boolean
        If Participant.Certifications IsNot Nothing Then
            Dim currentCertStartDate As DateTime
            For Each cert As WIC.Participant.Certification In Me.Participant.Certifications
                ' If no certification matches, currentCertStartDate keeps the default DateTime
                ' value, and only bloodwork whose CertStartDate has that same value would match.
                If cert.CertificationId = Me.Participant.Member.CertificationId Then currentCertStartDate = cert.StartDate
            Next

            For Each bloodworkRecord As Bloodwork In Me.Participant.BloodworkItems
                If bloodworkRecord.CertStartDate = currentCertStartDate Then
                    Return True

                End If
            Next
        End If
        Return False
    End Function


    ''' <summary>
    ''' True only when the member's certification started fewer than 12 months ago by MonthDiff, no
    ''' certification in the collection started later, and a bloodwork record is tied to that start
    ''' date.
    ''' </summary>
    Private Function BloodworkFoundForPriorCertification() As Boolean
        If Participant.Certifications IsNot Nothing Then
            Dim previousCertStartDate As DateTime
            Dim recentCertFound As Boolean

            For Each cert As WIC.Participant.Certification In Participant.Certifications
                ' Example: a certification started 5 months ago is kept. One started 14 months ago
                ' leaves previousCertStartDate at its default, so every certification with a real
                ' start date counts as later and the result is False.
                If MonthDiff(cert.StartDate, Date.Today) < 12 Then
                    If cert.CertificationId = Me.Participant.Member.CertificationId Then
                        previousCertStartDate = cert.StartDate
                    End If
                End If
            Next

            For Each cert As WIC.Participant.Certification In Participant.Certifications
                ' recentCertFound becomes True when any certification started after the chosen
                ' date, which rules out every bloodwork match below.
                If cert.StartDate > previousCertStartDate Then recentCertFound = True
            Next
            For Each bloodworkRecord As Bloodwork In Me.Participant.BloodworkItems
                If bloodworkRecord.CertStartDate = previousCertStartDate And Not recentCertFound Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Checks if the participant has anemia base on other bloodwork values (not certstartdate) during the 1 yr. benefit period
    ''' </summary>
    ''' <returns>true or false based on rule is founnd or not</returns>
    ''' <remarks></remarks>
    Private Function HasAnemiaRegardlessOfCertification() As Boolean
        Dim participantAgeCategory As AgeCategory
        ' The age category comes from the member's status and date of birth. Its id keys the
        ' cutoff lookup and stays blank when no category is found.
        participantAgeCategory = GetAgeCategory(Me.Participant.Member.WicStatusCode, Me.Participant.Member.DateOfBirth)

        Dim ageCategoryCode As String = String.Empty
        If Not participantAgeCategory Is Nothing Then
            ageCategoryCode = participantAgeCategory.AgeCategoryId
        End If
        participantAgeCategory = Nothing
        Dim bloodworkAnemiaFound As Boolean = False
        Dim cutoff As New AnemiaCutoff
        Dim benefitPeriodEncompassingBW As Int32 = 0
        Dim latestBloodwork As Bloodwork = Nothing

        If Not Me.Participant.BloodworkItems Is Nothing Then
            If (Me.Participant.BloodworkItems.Count > 0) Then
                ' The in-place sort puts the newest result first, so item 0 is the latest
                ' bloodwork. Only that record is checked, with no date window.
                Me.Participant.BloodworkItems.Sort("ResultDate", SortDirection.Descending)
                latestBloodwork = Me.Participant.BloodworkItems.Item(0)
            End If
        End If

        ' The cutoff is looked up by the certification's status, the age category, the household's
        ' legal municipality code and benefitPeriodEncompassingBW, which stays 0.
        cutoff = GetAnemiaCutoff(Me.Participant.Certification.WicStatusCode, _
                                               ageCategoryCode, _
                                               Me.Participant.Household.LegalMunicipalityCode, _
                                               benefitPeriodEncompassingBW)
        If Not cutoff Is Nothing Then
            If Not latestBloodwork Is Nothing Then
                ' Anemia is found when either value is below its threshold. For example,
                ' hemoglobin 10.8 against a cutoff of 11.0 gives True even if hematocrit is above
                ' its cutoff. Or evaluates both comparisons.
                If latestBloodwork.Hemoglobin < cutoff.HemoglobinThresholdValue Or latestBloodwork.Hematocrit < cutoff.HematocritThresholdValue Then
                    Return True
                Else
                    Return False
                End If
            End If
        Else
            Return False
        End If
        ' Reached only when a cutoff exists but there is no bloodwork, so the unchanged False is
        ' returned.
        Return bloodworkAnemiaFound
    End Function
#End Region

End Class
