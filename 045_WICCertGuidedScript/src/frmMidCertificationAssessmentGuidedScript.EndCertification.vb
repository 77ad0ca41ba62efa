' Ends a participant's certification or mid-certification assessment from the guided script form.
' WarnOfIneligibility reruns the eligibility checks and may open the ineligibility dialog. It
' reports the staff member's answer through mUserSelection, which EndCertification reads to decide
' whether to stop, close the form, or go on to the waiting-list offer or the certify dialog, and
' then to signature capture. EndMidCertificationAssessment asks for confirmation and checks the
' recorded tasks and blood-work rules before it saves the completion date and reloads the history
' flags. The remaining helpers work out priority codes, check how recent the measurements and
' blood work are, and offer to move on to another household member.
#Region " Option Statements "

Option Explicit On
Option Strict On

#End Region

#Region " Imports Statements "

Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports WIC.Reporting
Imports WIC.Participant
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports WIC.Windows.Participant
Imports WIC.Windows.Reporting
Imports System.Text

#End Region

Partial Public Class frmMidCertificationAssessmentGuidedScript
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private Members "

#End Region

#Region " Constants "


#End Region

#Region " Private Methods "

#Region " Event Handlers "

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' This method checks whether the participant is ineligible for certification.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Function WarnOfIneligibility() As Boolean

        ' Decides whether the participant must be marked ineligible and, if so, shows
        ' frmMarkApplicantIneligible. It returns True only when the staff member cancels that
        ' dialog for a newly found reason. Every other path reaches the end and returns the
        ' function's default of False, so callers must also read mUserSelection to tell the cases
        ' apart.
        Dim ageInMonths As Double
        Dim postPartumDate As Integer
        Dim IsIneligible As Boolean
        Dim IneligibleReasonCode As String = String.Empty
        Dim dictionaryInstance As Dictionary
        Dim states As DictionaryListItems
        Dim index As Integer
        Dim frmMarkApplicantIneligibleInstance As frmMarkApplicantIneligible
        Dim captureStaffSignature As frmCaptureStaffESignature
        Dim formMarkApplicantIneligible As frmMarkApplicantIneligible
        Dim frmCaptureStaffESignatureInstance As frmCaptureStaffESignature

        ' Cleared on entry so that an empty value afterwards means no dialog was answered. "O" is
        ' set when an ineligibility dialog is confirmed, and "C" when one is cancelled or the
        ' participant is found ineligible.
        mUserSelection = ""

        ' The checks run only for a member with a pending certification. Otherwise IsIneligible
        ' stays False and only the existing-reason path below can act.
        If Not Me.Participant.Member Is Nothing AndAlso Me.Participant.Member.PendingCertificationId <> 0 Then
            'Check for income criteria
            If Not IsAdjunctivelyEligible(Me.Participant) Then
                ' Income is checked only when the participant is not adjunctively eligible. A
                ' later check can overwrite this reason code "3".
                If IsOverIncome(Me.Participant) Then
                    IsIneligible = True
                    IneligibleReasonCode = "3"
                End If
            End If

            'Check for child turning 5
            If Me.Participant.Certification.WicStatusCode = Common.Enums.WicStatusCode.Child _
            AndAlso Me.Participant.Member.DateOfBirth <> Nothing Then
                ' A child aged 61 months gives ageInMonths 61, which is at least 60, so the reason
                ' becomes "1". This check runs even when income already failed, and it replaces
                ' "3" with "1".
                ageInMonths = Common.Utilities.GetAgeInMonths(Me.Participant.Member.DateOfBirth, Date.Today)
                If ageInMonths >= 60 Then
                    IsIneligible = True
                    IneligibleReasonCode = "1"
                End If
            End If
            'Check whether the Client is visiting with in a year of their Postpartum
            If (Not Me.Participant.Postpartum Is Nothing _
                And Not IsIneligible) _
                And mParticipant.Certification.WicStatusCode = Common.Enums.WicStatusCode.BreastFeeding _
                AndAlso Me.Participant.Postpartum.ActualDeliveryDate <> Nothing Then
                ' Whole days since the actual delivery date. For example, a delivery 400 days ago
                ' gives 400, which is at least 365, so the participant is ineligible with reason
                ' "1".
                postPartumDate = CInt(DateDiff(DateInterval.Day, Me.Participant.Postpartum.ActualDeliveryDate, Date.Today))
                If postPartumDate >= 365 Then
                    IsIneligible = True
                    IneligibleReasonCode = "1"
                End If
            End If
            If (Not Me.Participant.Postpartum Is Nothing _
              And Not IsIneligible) _
              And mParticipant.Certification.WicStatusCode = Common.Enums.WicStatusCode.NonBreastFeeding _
              AndAlso Me.Participant.Postpartum.ActualDeliveryDate <> Nothing Then
                ' The same reason "1" applies to a non-breastfeeding participant once six or more
                ' months have passed since delivery. MonthDiff counts the months between the
                ' delivery date and today.
                ageInMonths = Common.Utilities.MonthDiff(Me.Participant.Postpartum.ActualDeliveryDate, Date.Today)
                If ageInMonths >= 6 Then
                    IsIneligible = True
                    IneligibleReasonCode = "1"
                End If
            End If
            'Check for Risk factor
            If mIsInvokedFromEndCert AndAlso _
              Not Me.Participant.CertificationRiskFactors Is Nothing And Not IsIneligible Then
                ' This check runs only while mIsInvokedFromEndCert is set, which EndCertification
                ' does before calling here. An empty risk-factor list gives reason "4", while a
                ' missing list skips the check.
                If Me.Participant.CertificationRiskFactors.Count = 0 Then
                    IsIneligible = True
                    IneligibleReasonCode = "4"
                End If
            End If

            'Check whether the household state is in the state list
            If Not Me.Participant.Household Is Nothing And Not IsIneligible Then
                ' The participant is assumed ineligible with reason "2" until the household state
                ' matches a state entry. If the state list is empty, or no ExternalID matches, the
                ' participant stays ineligible.
                IsIneligible = True
                IneligibleReasonCode = "2"
                dictionaryInstance = New Dictionary()
                states = Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.State, False, False)
                ' The first matching ExternalID clears both the flag and the reason and stops the
                ' scan.
                For index = 0 To states.Count - 1
                    If Me.Participant.Household.State = states(index).ExternalID Then
                        IsIneligible = False
                        IneligibleReasonCode = ""
                        Exit For
                    End If
                Next index
                states = Nothing
            End If

        End If

        ' The participant passed the checks above but already carries a stored ineligible reason.
        ' That reason is put back to the staff member for confirmation, and this path returns
        ' False with mUserSelection set to "O" or "C".
        If (Not IsIneligible) AndAlso mParticipant.Certification.IneligibleReasonCode.Trim() <> "" Then
            frmMarkApplicantIneligibleInstance = New frmMarkApplicantIneligible()
            frmMarkApplicantIneligibleInstance.ReasonCode = mParticipant.Certification.IneligibleReasonCode
            frmMarkApplicantIneligibleInstance.Participant = mParticipant
            If frmMarkApplicantIneligibleInstance.ShowDialog() = DialogResult.OK Then
                Me.Participant = frmMarkApplicantIneligibleInstance.Participant
                ' Setting the form's DialogResult to OK lets the caller's dialog see that the
                ' ineligibility was confirmed.
                Me.DialogResult = DialogResult.OK
                mUserSelection = "O"
            Else
                mUserSelection = "C"
            End If
            frmMarkApplicantIneligibleInstance.Dispose()
            ' The staff e-signature is requested only after a confirmed ineligibility, and only
            ' when the business rule asks for it.
            If mUserSelection = "O" AndAlso LocalCache.BusinessRules.GetClnCaptureStaffSignature() Then
                captureStaffSignature = New frmCaptureStaffESignature()
                captureStaffSignature.CertificationId = mParticipant.Certification.CertificationId
                captureStaffSignature.ShowDialog()
                captureStaffSignature.Dispose()
            End If

        End If

        ' "C" is set before the dialog so that any early exit from this point still leaves
        ' EndCertification out of the certify path.
        If IsIneligible Then
            mUserSelection = "C"
        End If

        ' Every check that sets IsIneligible also sets a non-empty reason code, so this dialog
        ' always opens when IsIneligible is True.
        If IsIneligible And (IneligibleReasonCode <> String.Empty) Then
            formMarkApplicantIneligible = New frmMarkApplicantIneligible()
            formMarkApplicantIneligible.ReasonCode = IneligibleReasonCode
            formMarkApplicantIneligible.Participant = Me.Participant
            If formMarkApplicantIneligible.ShowDialog() = DialogResult.OK Then
                Me.Participant = formMarkApplicantIneligible.Participant
                formMarkApplicantIneligible.Dispose()
                mUserSelection = "O"
            Else
                mUserSelection = "C"
                ' On cancel the stored reason is cleared and True is returned. EndCertification
                ' then does nothing more because mUserSelection is "C".
                Me.Participant.Certification.IneligibleReasonCode = ""
                formMarkApplicantIneligible.Dispose()
                Return True
            End If
            ' This runs only after the dialog was confirmed, because the cancel branch has already
            ' returned.
            If LocalCache.BusinessRules.GetClnCaptureStaffSignature() Then
                frmCaptureStaffESignatureInstance = New frmCaptureStaffESignature()
                frmCaptureStaffESignatureInstance.CertificationId = mParticipant.Certification.CertificationId
                frmCaptureStaffESignatureInstance.ShowDialog()
                frmCaptureStaffESignatureInstance.Dispose()
            End If
        End If

    End Function

    ''' <summary>
    ''' Completes the certification. It first runs ReviewCertification and WarnOfIneligibility. It
    ''' then either offers the waiting list when the priority meets the waiting-list criteria, or
    ''' derives the assigned priority from the risk factors and opens frmCertifyApplicant, followed
    ''' by signature capture and the household-member prompt. isCalledFromIssueChecks is only passed
    ''' through to the certify dialog.
    ''' </summary>
    Private Sub EndCertification(Optional ByVal isCalledFromIssueChecks As Boolean = False)

        Dim frmNotPrevPriority1 As frmAddToWaitingList
        Dim waitingListEntry As WaitingList
        Dim reportParams() As Wic.Reporting.ReportParameter
        Dim formCertifyApplicant As frmCertifyApplicant
        Dim formCertifyApplicant1 As frmCertifyApplicant
        Dim easyResources As RiskFactorReferences
        Dim manager As ParticipantManager
        Dim riskFactorInstance As RiskFactor
        Dim riskFactorRefernceInstance As RiskFactorReference
        Dim frmCaptureSignatureInstance As WIC.Windows.FoodInstruments.frmCaptureSignature
        Dim captureStaffSignature As frmCaptureStaffESignature

        ' Must be set before WarnOfIneligibility runs, because it turns on the empty risk-factor
        ' check there.
        mIsInvokedFromEndCert = True
        If ReviewCertification() Then
            ' The certification goes ahead only when WarnOfIneligibility returned False and left
            ' mUserSelection empty. This means no ineligibility dialog was shown or answered.
            ' Because And does not short-circuit, both operands are always evaluated, with
            ' WarnOfIneligibility called first.
            If Not WarnOfIneligibility() And mUserSelection.Trim().Length = 0 Then

                'Check for waiting list criteria
                If GetMaximumPriority() <> 0 AndAlso ServiceAgents.Instance.ParticipantServicesAgent.VerifyWaitingListCriteria( _
                Me.Participant.Certification.WicStatusCode, _
                Me.Participant.Member.DateOfBirth, Me.Participant.Member.HasVocDocument, Me.Participant.Member.StateWicId) Then

                    ' The waiting-list branch is reached only when GetMaximumPriority is non-zero
                    ' and the service reports that the status, birth date, VOC flag and state WIC
                    ' ID meet the waiting-list criteria.
                    If Not Me.Participant.Certification Is Nothing Then
                        Me.Participant.Certification.AssignedPriorityCode = CStr(GetMaximumPriority())
                        ' CStr of an Integer never yields an empty string, so this test always
                        ' passes once the certification is present.
                        If Me.Participant.Certification.AssignedPriorityCode <> String.Empty Then
                            'Check for Waiting List Criteria
                            frmNotPrevPriority1 = New frmAddToWaitingList()
                            ' CChar keeps only the first character of the code. A priority of 3
                            ' becomes '3', and a two-digit code would be cut to its first digit.
                            frmNotPrevPriority1.Priority = CChar(Me.Participant.Certification.AssignedPriorityCode)
                            ' Answering Yes saves a waiting-list entry instead of certifying. The
                            ' service's returned entry replaces the local one, and its Priority
                            ' feeds the printed notice.
                            If frmNotPrevPriority1.ShowDialog() = DialogResult.Yes Then
                                waitingListEntry = New WaitingList()
                                waitingListEntry.StateWicId = Me.Participant.Member.StateWicId
                                waitingListEntry.AddedDate = Date.Now
                                waitingListEntry.Priority = Me.Participant.Certification.AssignedPriorityCode
                                waitingListEntry.ModifyUserId = ApplicationManager.CurrentStaffMember.Identity.Name
                                waitingListEntry = ServiceAgents.Instance.ParticipantServicesAgent().SaveWaitingList(waitingListEntry)

                                ' The notice is printed only when the dialog's CreateWaitingList
                                ' flag is set. An entry saved without that flag is not printed.
                                If frmNotPrevPriority1.CreateWaitingList Then
                                    Dim agencys As Utilities.Agencies
                                    Dim agencyInstance As Utilities.Agency
                                    Dim strCity As String
                                    Dim HouseholdHispanicInd As Boolean
                                    Dim temp As LocalReferenceData
                                    Dim agencyid As String
                                    Dim reportPar As Reporting.ReportParameter = New Reporting.ReportParameter()
                                    agencys = New Utilities.Agencies
                                    agencyInstance = New Utilities.Agency
                                    agencyid = ApplicationManager.CurrentStaffMember.Location.AgencyId
                                    temp = New LocalReferenceData()
                                    temp.GetData(LocalReferenceData.TableEnum.Agencies, Utilities.Mapping.AgencyMapping.GetMappings, agencys, Nothing, False)
                                    ' Finds the agency of the logged-in staff member's location in
                                    ' the cached agency table. If none matches, agencyInstance
                                    ' stays the freshly constructed Agency, and the officer and
                                    ' agency fields below come from that empty instance.
                                    For Each assignedAgency As Utilities.Agency In agencys
                                        If assignedAgency.AgencyId = agencyid Then
                                            agencyInstance = assignedAgency
                                            Exit For
                                        End If
                                    Next
                                    ' Language preference code "A" selects the Spanish report
                                    ' title and is passed to the report definition as
                                    ' HouseholdHispanicInd.
                                    If Me.Participant.Household.LanguagePreferenceCode = "A" Then
                                        HouseholdHispanicInd = True
                                    Else
                                        HouseholdHispanicInd = False
                                    End If

                                    ' The array is sized by ReportParameterCount and filled at
                                    ' indices 0 to 20, so that constant must be at least 21 or the
                                    ' later assignments will fail.
                                    reportParams = CType(Array.CreateInstance( _
                                      reportPar.GetType(), ReportParameterCount), Wic.Reporting.ReportParameter())
                                    reportParams(0) = New Wic.Reporting.ReportParameter()
                                    reportParams(0).Name = "parStateName"
                                    reportParams(0).Value = LocalCache.BusinessRules.GetReportHeading()
                                    reportParams(1) = New Wic.Reporting.ReportParameter()
                                    reportParams(1).Name = "parReportTitle"
                                    If Me.Participant.Household.LanguagePreferenceCode = "A" Then
                                        reportParams(1).Value = "Aviso de Lista de Espera"
                                    Else
                                        reportParams(1).Value = "Waiting List Notice"
                                    End If
                                    reportParams(2) = New Wic.Reporting.ReportParameter()
                                    reportParams(2).Name = "parFirstName"
                                    reportParams(2).Value = Me.Participant.Member.FirstName

                                    reportParams(3) = New Wic.Reporting.ReportParameter()
                                    reportParams(3).Name = "parMiddleInitial"
                                    reportParams(3).Value = Me.Participant.Member.MiddleInitial

                                    reportParams(4) = New Wic.Reporting.ReportParameter()
                                    reportParams(4).Name = "parLastName"
                                    reportParams(4).Value = Me.Participant.Member.LastName
                                    reportParams(5) = New Wic.Reporting.ReportParameter()
                                    reportParams(5).Name = "parHouseholdAddress"
                                    reportParams(5).Value = Me.Participant.Household.Address
                                    reportParams(6) = New Wic.Reporting.ReportParameter()
                                    reportParams(6).Name = "parHouseholdCity"

                                    Dim famPlanningAgencies As New LocalMunicipalities()
                                    Dim local_Municipalities As New LocalMunicipalities()
                                    Dim countyFilters As New DataAccess.Filters()

                                    temp.GetData(LocalReferenceData.TableEnum.LocalMunicipalities, Utilities.Mapping.LocalMunicipalityMapping.GetMappings(), local_Municipalities, Nothing, False)

                                    ' The city value is taken from the local municipality table
                                    ' filtered on the household's CountyCode. The first match's
                                    ' Name is used, and an empty string is used when nothing
                                    ' matches.
                                    countyFilters.Add(New DataAccess.Filter("CountyCode", DataAccess.OperatorType.Equal, Participant.Household.CountyCode), DataAccess.ComparerType.And)
                                    famPlanningAgencies = CType(local_Municipalities.Search(countyFilters), LocalMunicipalities)
                                    If famPlanningAgencies.Count > 0 Then
                                        strCity = famPlanningAgencies.Item(0).Name
                                    Else
                                        strCity = ""
                                    End If
                                    temp = Nothing

                                    reportParams(6).Value = strCity

                                    reportParams(7) = New Wic.Reporting.ReportParameter()
                                    reportParams(7).Name = "parHouseholdState"
                                    reportParams(7).Value = Me.Participant.Household.State
                                    reportParams(8) = New Wic.Reporting.ReportParameter()
                                    reportParams(8).Name = "parHouseholdZip"
                                    reportParams(8).Value = Me.Participant.Household.Zip
                                    reportParams(9) = New Wic.Reporting.ReportParameter()
                                    reportParams(9).Name = "parTelephone"

                                    reportParams(9).Value = Me.Participant.Household.Telephone1
                                    reportParams(10) = New Wic.Reporting.ReportParameter()
                                    reportParams(10).Name = "parStateWicId"
                                    reportParams(10).Value = Me.Participant.Member.StateWicId

                                    reportParams(11) = New Wic.Reporting.ReportParameter()
                                    reportParams(11).Name = "parGender"
                                    reportParams(11).Value = LocalCache.Dictionary.GetListItemDescription( _
                                                    LocalCache.Dictionary.DictionaryCategoryEnum.MemberGender, _
                                                    Me.Participant.Member.GenderCode, False)
                                    reportParams(12) = New Wic.Reporting.ReportParameter()
                                    reportParams(12).Name = "parPriority"
                                    ' The priority comes from the entry returned by
                                    ' SaveWaitingList, not from the certification.
                                    reportParams(12).Value = waitingListEntry.Priority
                                    reportParams(13) = New Wic.Reporting.ReportParameter()
                                    reportParams(13).Name = "parOfficerName"
                                    reportParams(13).Value = agencyInstance.FairHearingOfficerName
                                    reportParams(14) = New Wic.Reporting.ReportParameter()
                                    reportParams(14).Name = "parAgencyName"
                                    reportParams(14).Value = agencyInstance.Name
                                    reportParams(15) = New Wic.Reporting.ReportParameter()
                                    reportParams(15).Name = "parAgencyCity"
                                    reportParams(15).Value = agencyInstance.City
                                    reportParams(16) = New Wic.Reporting.ReportParameter()
                                    reportParams(16).Name = "parAgencyZip"
                                    reportParams(16).Value = agencyInstance.Zip
                                    reportParams(17) = New Wic.Reporting.ReportParameter()
                                    reportParams(17).Name = "parOfficerTelephone"
                                    reportParams(17).Value = agencyInstance.Telephone

                                    reportParams(18) = New Wic.Reporting.ReportParameter()
                                    reportParams(18).Name = "parAgencyAddress"
                                    reportParams(18).Value = agencyInstance.Address

                                    reportParams(19) = New Wic.Reporting.ReportParameter()
                                    reportParams(19).Name = "parAgencyState"
                                    reportParams(19).Value = agencyInstance.StateCD
                                    reportParams(20) = New Wic.Reporting.ReportParameter()
                                    reportParams(20).Name = "parStateProfile"
                                    Dim profile As New Common.StateProfile
                                    profile = ServiceAgents.Instance.ParticipantServicesAgent.GetStateProfile
                                    ' The state profile is fetched from the service each time a
                                    ' notice is built.
                                    reportParams(20).Value = profile.Name
                                    waitingListEntry.StateWicId = Me.Participant.Member.StateWicId
                                    ' Prints one portrait, single-sided copy on the local printer.
                                    ReportManager.SendReportToPrinter(New WaitingListNoticeDocumentReportDefinition(waitingListEntry, reportParams, HouseholdHispanicInd), [Shared].Settings.PrinterType.Local, 1, Wic.Reporting.PaperOrientation.Portrait, Wic.Reporting.DuplexSetting.Simplex)
                                    reportPar = Nothing
                                    agencys = Nothing
                                    reportParams = Nothing
                                    agencyInstance = Nothing

                                End If

                            Else
                                ' Declining the waiting list falls back to certification, keeping
                                ' the same smallest-code priority.
                                Me.Participant.Certification.AssignedPriorityCode = CStr(GetMaximumPriority())
                                formCertifyApplicant = New frmCertifyApplicant()
                                formCertifyApplicant.InRecertification = Me.InRecertification
                                formCertifyApplicant.Participant = Me.Participant
                                formCertifyApplicant.IsInvokedFromIssueChecks = isCalledFromIssueChecks
                                formCertifyApplicant.ServiceSite = mServiceSite

                                If formCertifyApplicant.ShowDialog() = DialogResult.OK Then
                                    Me.Participant = formCertifyApplicant.Participant
                                    mApplicantCertified = True
                                End If
                                formCertifyApplicant.Dispose()
                                ' The household-member prompt runs whether or not the certify
                                ' dialog returned OK.
                                WorkWithAnotherHouseholdMember()
                            End If
                            frmNotPrevPriority1.Dispose()
                            ' The form closes after either waiting-list outcome, including when
                            ' the notice was not printed.
                            Me.Close()

                        End If

                    End If
                Else
                    'To get the priorities of the risk factors selected
                    Me.Participant.Certification.AssignedPriorityCode = CStr(GetMaximumPriority())
                    ' Starts from GetMaximumPriority and may lower it to the smallest priority
                    ' code among the certification's risk factors that match the reference list
                    ' for the member's status and birth date.
                    easyResources = New RiskFactorReferences()
                    manager = New ParticipantManager()
                    Dim maxPriorityCode As Short = 0

                    easyResources = ServiceAgents.Instance.ParticipantServicesAgent.GetRiskFactorReferences(Me.Participant.Member.WicStatusCode, "", "", Me.Participant.Member.DateOfBirth)
                    ' Despite its name, maxPriorityCode ends up holding the smallest non-zero
                    ' PriorityCode among the matches. The first match seeds it and each later
                    ' smaller code replaces it. For example, matches with codes 4, 2 and 5 leave
                    ' it at 2.
                    For Each riskFactorInstance In Me.Participant.CertificationRiskFactors
                        For Each riskFactorRefernceInstance In easyResources
                            If riskFactorInstance.RiskFactorCode = riskFactorRefernceInstance.RiskFactorCode Then
                                If maxPriorityCode = 0 Then
                                    maxPriorityCode = CShort(riskFactorRefernceInstance.PriorityCode)
                                ElseIf maxPriorityCode > CDbl(riskFactorRefernceInstance.PriorityCode) Then
                                    maxPriorityCode = CShort(riskFactorRefernceInstance.PriorityCode)
                                End If
                            End If
                        Next
                    Next
                    ' A missing or zero priority defaults to "6" before the comparison. The
                    ' comparison below therefore always converts a numeric string.
                    If Me.Participant.Certification.AssignedPriorityCode = "" OrElse Me.Participant.Certification.AssignedPriorityCode = "0" Then
                        Me.Participant.Certification.AssignedPriorityCode = "6"
                    End If
                    ' For example, an assigned "6" and maxPriorityCode 2 give 6 ≥ 2, so "2" is
                    ' stored. An assigned "1" with maxPriorityCode 2 is left alone. When no risk
                    ' factor matched, maxPriorityCode is 0 and the assigned code is kept.
                    If maxPriorityCode > 0 And CType(Me.Participant.Certification.AssignedPriorityCode, Double) >= maxPriorityCode Then
                        Me.Participant.Certification.AssignedPriorityCode = CType(maxPriorityCode, String)
                    End If
                    formCertifyApplicant1 = New frmCertifyApplicant()
                    formCertifyApplicant1.InRecertification = Me.InRecertification
                    formCertifyApplicant1.Participant = Me.Participant
                    formCertifyApplicant1.IsInvokedFromIssueChecks = isCalledFromIssueChecks
                    formCertifyApplicant1.ServiceSite = mServiceSite
                    ' OK takes the participant returned by the dialog. Cancel disposes the dialog
                    ' and leaves without the signature step or the household prompt, keeping this
                    ' form open. Any other result continues below.
                    If formCertifyApplicant1.ShowDialog() = DialogResult.OK Then
                        Me.Participant = formCertifyApplicant1.Participant
                        mApplicantCertified = True
                    ElseIf formCertifyApplicant1.DialogResult = DialogResult.Cancel Then
                        formCertifyApplicant1.Dispose()
                        Exit Sub
                    End If
                    formCertifyApplicant1.Dispose()
                    ' mApplicantCertified is a form field, so a True left from an earlier certify
                    ' dialog also triggers signature capture here.
                    If mApplicantCertified Then
                        frmCaptureSignatureInstance = New WIC.Windows.FoodInstruments.frmCaptureSignature()
                        frmCaptureSignatureInstance.ParticipantName = Common.Utilities.BuildParticipantNameWithPeriod( _
                                                                 mParticipant.Member.FirstName, mParticipant.Member.MiddleInitial, _
                                                               mParticipant.Member.LastName)
                        frmCaptureSignatureInstance.StateWicId = mParticipant.Member.StateWicId
                        frmCaptureSignatureInstance.CertificationId = CType(mParticipant.Certification.CertificationId, String)
                        frmCaptureSignatureInstance.ShowDialog()
                        frmCaptureSignatureInstance.Dispose()
                        ' The staff signature is tied to both the certification and the household.
                        ' It is requested only when the business rule asks for it.
                        If LocalCache.BusinessRules.GetClnCaptureStaffSignature() Then
                            captureStaffSignature = New frmCaptureStaffESignature()
                            captureStaffSignature.CertificationId = mParticipant.Certification.CertificationId
                            captureStaffSignature.HouseholdId = mParticipant.Member.HouseholdId
                            captureStaffSignature.ShowDialog()
                            captureStaffSignature.Dispose()
                        End If

                    End If
                    ' The next-member prompt may close the form itself, and Close is then called
                    ' here as well.
                    WorkWithAnotherHouseholdMember()
                    Me.Close()
                End If
            ElseIf mUserSelection = "O" Then
                ' The ineligibility dialog was confirmed, so the form closes without certifying. A
                ' "C" selection leaves the form open.
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends the mid-certification assessment after a Yes/No confirmation and
    ''' VerifyMidCertificationAssessment. It saves the completed date through the service and
    ''' mirrors it on the local assessment. It then reloads the history control flags, records the
    ''' staff task and closes through CloseMidCertificationAssessment.
    ''' </summary>
    Private Sub EndMidCertificationAssessment()

        Dim certHistory As CertHistoryControl
        Dim exceptionInstance As Exception

        Try
            If MsgBox("Do you want to end the Mid-certification Assessment?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, MessageBoxCaption) <> MsgBoxResult.Yes Then
                Exit Sub
            End If

            If Not VerifyMidCertificationAssessment() Then
                Exit Sub
            End If

            ' The service receives the current time as a string. The local CompletedDate below is
            ' read from the clock again, so the two values can differ slightly.
            ServiceAgents.Instance.ParticipantServicesAgent.UpdateMidCertificationAssessment(Me.Participant.MidCertificationAssessment.MidCertificationId, Common.Enums.MidCertificationUpdateMode.CompletedDate, ApplicationManager.CurrentStaffMember.Identity.Name, DateTime.Now.ToString)

            Me.Participant.MidCertificationAssessment.CompletedDate = DateTime.Now
            Me.Participant.MidCertificationAssessment.CompletedUserID = ApplicationManager.CurrentStaffMember.Identity.Name

            certHistory = New CertHistoryControl()
            ' The history control is reloaded from the service under the mid-certification ID so
            ' that the participant's task flags match what was saved.
            certHistory = ServiceAgents.Instance.ParticipantServicesAgent.GetCertHistoryControl(Me.Participant.MidCertificationAssessment.MidCertificationId, Common.Enums.CGSMode.MidCertificationAssessment)
            mParticipant.CertHistoryControl = certHistory
            ' Records one completed mid-certification task for the staff member.
            ServiceAgents.Instance.SystemServicesAgent.RecordStaffTask(CStr(StaffTask.MidCertificationCompleted), 1)

            CloseMidCertificationAssessment()

        Catch exceptionInstance
            Throw exceptionInstance
        End Try


    End Sub

    ''' <summary>
    ''' Returns True when at least one of the thirteen history-control task flags is set and no
    ''' required blood work is missing. Each failure shows its own message. A missing-blood-work
    ''' failure wins even when other tasks were done.
    ''' </summary>
    Private Function VerifyMidCertificationAssessment() As Boolean

        Dim taskOneCompleted As Boolean = False
        Dim taskTwoCompleted As Boolean = False

        ' Any single flag is enough. The repeated tests only ever set taskOneCompleted to True,
        ' never back to False.
        If Me.Participant.CertHistoryControl.IsDemographicsEntered = True Then
            taskOneCompleted = True
        End If

        If Me.Participant.CertHistoryControl.IsEBTHouseholdDemographicsEntered = True Then
            taskOneCompleted = True
        End If

        If Me.Participant.CertHistoryControl.IsHealthInfoEntered = True Then
            taskOneCompleted = True
        End If

        If Me.Participant.CertHistoryControl.IsHeightWeightEntered = True Then
            taskOneCompleted = True
        End If

        If Me.Participant.CertHistoryControl.IsBloodWorkEntered = True Then
            taskOneCompleted = True
        End If

        If Me.Participant.CertHistoryControl.IsImmunizationEntered = True Then
            taskOneCompleted = True
        End If

        If Me.Participant.CertHistoryControl.IsNutritionAssessmentEntered = True Then
            taskOneCompleted = True
        End If

        If Me.Participant.CertHistoryControl.IsRiskFactorsEntered = True Then
            taskOneCompleted = True
        End If

        If Me.Participant.CertHistoryControl.IsReferralsOtherProgramsEntered = True Then
            taskOneCompleted = True
        End If

        If Me.Participant.CertHistoryControl.IsNutritionEducationEntered = True Then
            taskOneCompleted = True
        End If

        If Me.Participant.CertHistoryControl.IsFoodPrescriptionEntered = True Then
            taskOneCompleted = True
        End If

        If Me.Participant.CertHistoryControl.IsSOAPNotesEntered = True Then
            taskOneCompleted = True
        End If

        If Me.Participant.CertHistoryControl.IsCPAFollowUpEntered = True Then
            taskOneCompleted = True
        End If

        ' Despite its name, taskTwoCompleted is True when blood work has not been entered but
        ' IsBloodWorkRequiredForMCA says it is required.
        If Me.Participant.CertHistoryControl.IsBloodWorkEntered = False Then
            taskTwoCompleted = IsBloodWorkRequiredForMCA()
        End If

        If taskTwoCompleted = True Then
            ' Clearing taskOneCompleted makes the method return False even though other tasks were
            ' entered.
            taskOneCompleted = False
            MsgBox("Blood Work is required to complete Mid-certification Assessment.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MessageBoxCaption)
        Else
            If taskOneCompleted = False Then
                MsgBox("At least one Mid-certification Assessment task must be completed before the Mid-certification Assessment can be completed.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        End If

        Return taskOneCompleted

    End Function

    ''' <summary>
    ''' Applies the blood-work business rules. When blood is required, infants need it only once
    ''' they reach the infant bloodwork age in months, and every other status always needs it. When
    ''' blood is not required, it is still needed for a participant who was not physically present,
    ''' if that rule is on.
    ''' </summary>
    Private Function IsBloodWorkRequiredForMCA() As Boolean

        Dim requiresBloodWork As Boolean = False
        Dim ageInMonths As Double

        If LocalCache.BusinessRules.RequiresBlood Then
            If Me.Participant.Certification.WicStatusCode = Common.Enums.WicStatusCode.Infant Then
                If Me.Participant.Member.DateOfBirth <> Nothing Then
                    ageInMonths = Common.Utilities.GetAgeInMonths(Me.Participant.Member.DateOfBirth, Date.Today)
                    ' For example, with a threshold of 9, an infant aged 10 months needs blood
                    ' work and one aged 8 months does not. An infant with no birth date never
                    ' needs it.
                    If ageInMonths >= LocalCache.BusinessRules.GetInfantBloodwork Then
                        requiresBloodWork = True
                    End If
                End If
            Else
                requiresBloodWork = True
            End If
        Else
            If LocalCache.BusinessRules.RequiresBloodIfNotPhysicallyPresent Then
                If Me.Participant.Certification.IsPhysicallyPresent = False Then
                    requiresBloodWork = True
                End If
            End If
        End If

        Return requiresBloodWork


    End Function

    ''' <summary>
    ''' Offers to continue with another household member whose certification is not currently
    ''' active. The members come from the service, and choosing one sets CloseParticipantFolder and
    ''' closes this form. Exceptions are passed to HandleException rather than rethrown.
    ''' </summary>
    Private Sub WorkWithAnotherHouseholdMember()

        Dim houseHoldMembers As HouseHoldMemberItems
        Dim memberSelect As HouseHoldMemberItems
        Dim individual As HouseHoldMemberItem
        Dim formSelectOtherMember As frmSelectOtherMember
        Dim exceptionInstance As Exception

        Try
            houseHoldMembers = ServiceAgents.Instance.ParticipantServicesAgent.GetOtherHouseHoldMembers(Me.Participant.Member.StateWicId, Me.Participant.Member.HouseholdId, False)

            If houseHoldMembers.Count > 0 Then
                memberSelect = New HouseHoldMemberItems()
                For Each individual In houseHoldMembers
                    ' A member is left out only when all five conditions hold: the start date is
                    ' on or before today, the end date is on or after today, there is no
                    ' termination date, there is no ineligible date, and the start date is on or
                    ' before the effective date. A member with a termination date is therefore
                    ' always offered.
                    If Not ((individual.CertStartDate <= Today) And _
                            (individual.CertEndDate >= Today) And _
                            (individual.CertTermDate = Nothing) And _
                            (individual.CertIneligibleDate = Nothing) And _
                            (individual.CertStartDate <= individual.CertEffectiveDate)) Then
                        memberSelect.Add(individual)
                    End If
                Next
                ' When every other member is actively certified, nothing is shown and no message
                ' appears.
                If memberSelect.Count > 0 Then
                    formSelectOtherMember = New frmSelectOtherMember()
                    With formSelectOtherMember
                        .InvokedFromCGS = True
                        .StateWicId = Me.Participant.Member.StateWicId
                        .HouseholdId = Me.Participant.Member.HouseholdId
                        .HouseholdMemberItems = memberSelect
                    End With
                    If formSelectOtherMember.ShowDialog = DialogResult.OK Then
                        CloseParticipantFolder = True
                        Me.Close()
                    End If
                    formSelectOtherMember.Dispose()
                    Exit Sub
                End If
            Else
                ' The message appears only when the service returns no other household members at
                ' all.
                MsgBox(mResourceManager.GetString(Resources.MessageIds.Id10031), MsgBoxStyle.OkOnly, Me.Text)
            End If

        Catch exceptionInstance
            HandleException(exceptionInstance, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when the most recent anthropometric contact chosen for the certification start
    ''' date was measured more than 60 days ago. A measurement 61 days old gives True and one 60
    ''' days old gives False. No contacts, or no matching contact, gives False.
    ''' </summary>
    Private Function IsHtWtDetailsEntered60DaysOlder() As Boolean

        Dim anthropContactInstance As AnthropContact

        If Not Me.Participant.AnthropContacts Is Nothing AndAlso Me.Participant.AnthropContacts.Count > 0 Then
            anthropContactInstance = Me.Participant.AnthropContacts.GetRecentAnthropcontactForCertification(mParticipant.Certification.StartDate)
            If Not anthropContactInstance Is Nothing Then
                If DateDiff(DateInterval.Day, anthropContactInstance.MeasurementDate, Date.Today) > 60 Then
                    Return True
                End If
            End If
        End If

        Return False

    End Function

    ''' <summary>
    ''' Returns True when MostRecent finds a blood-work result for the certification start date. A
    ''' missing certification or an empty list reaches the end and returns the function's default of
    ''' False.
    ''' </summary>
    Private Function IsRecentBloodwork() As Boolean

        Dim bloodworkInstance As Bloodwork

        If Not Me.Participant.Certification Is Nothing Then
            If Me.Participant.BloodworkItems.Count > 0 Then
                ' Sorting reorders the participant's own collection by result date, newest first,
                ' before MostRecent is asked. The new order stays after this method returns.
                Me.Participant.BloodworkItems.Sort("ResultDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
                bloodworkInstance = Me.Participant.BloodworkItems.MostRecent(mParticipant.Certification.StartDate)
                If Not bloodworkInstance Is Nothing Then
                    Return True
                End If
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' Despite its name, returns the smallest PriorityCode among the cached risk-factor references
    ''' that intersect the certification's risk factors, which are fetched from the service on each
    ''' call. With no cached references or no intersection, the function returns its default of 0,
    ''' which callers treat as no priority.
    ''' </summary>
    Private Function GetMaximumPriority() As Integer

        Dim intersection As RiskFactorReferences

        If Not mRiskFactorReferences Is Nothing Then
            intersection = mRiskFactorReferences.GetIntersection( _
                ServiceAgents.Instance.ParticipantServicesAgent.GetCertificationRiskFactors(mParticipant.Certification.CertificationId), False, True)
            If Not intersection Is Nothing AndAlso intersection.Count > 0 Then
                ' After an ascending sort, the first item has the lowest code. For example, codes
                ' 3, 1 and 4 give 1.
                intersection.Sort("PriorityCode", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                Return CInt(intersection(0).PriorityCode)
            End If
        End If
    End Function

    ''' <summary>
    ''' Shows the description of the member's issuance frequency code. When the member is missing or
    ''' the code is empty, the label keeps its current text.
    ''' </summary>
    Private Sub LoadHouseholdMemberInfo()

        If Not Me.Participant.Member Is Nothing AndAlso Me.Participant.Member.IssuanceFrequencyCode <> String.Empty Then
            lblIssuanceVal.Text = LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.IssuanceFrequency, Me.Participant.Member.IssuanceFrequencyCode, False)
        End If

    End Sub

#End Region

#End Region

End Class
