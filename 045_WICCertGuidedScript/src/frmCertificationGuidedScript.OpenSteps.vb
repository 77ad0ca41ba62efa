' Opens each step of the guided certification script and checks data before benefits are issued.
' Each Open method first tests the current staff member's permission for one feature. If allowed,
' it either passes a step type to LoadCertificationStep or shows a modal dialog built from
' mParticipant, and on OK records the step through CertHistoryManager.UpdateCertHistory. If
' refused, it shows resource text 5001 with its "#MSG#" placeholder replaced by step-specific
' wording. The validation functions scan mMembers and the participant's records, list each
' offending member on its own line, show one warning, and return True only when something was
' listed; Search brings a running ParticipantList window to the front.
Imports System.Diagnostics
Imports System.Drawing.Printing
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Participant
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.Utilities
Imports WIC.[Shared]
Imports WIC.ServiceAgents
Imports WIC.MailMerge
Imports WIC.Windows.Shared
Imports WIC.[Shared].Security
Imports WIC.Security
Imports WIC.Charting
Imports System.Data
Imports WIC.Windows.Common
Imports WIC.FoodInstruments
Imports WIC.Windows.Calendar
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.Windows.Participant
Imports WIC.Windows.FoodInstruments
Imports WIC.LocalCache
Imports WIC.Participant.CertStepCollection
Imports WIC.Participant.Versioning

Partial Public Class frmCertificationGuidedScript
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Public Properties"
    ''' <summary>
    ''' Delegates to LoadCertificationStep only when the staff member has Save access to
    ''' HealthInformation. Any exception from the permission check or the step goes to
    ''' HandleException under the form caption, so it never escapes to the caller.
    ''' </summary>
    Private Sub OpenHealthInformation()
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Save, _
            FeatureTypeEnum.HealthInformation) Then

                LoadCertificationStep(CertificationStepTypeEnum.HealthInformation)

            Else
                ' Resource 5001 is a template, and "#MSG#" is replaced with the step-specific text
                ' so one message serves every refused step.
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", NoPermissionForHealthInfo), _
               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Same gate-then-load pattern as OpenHealthInformation, using the StateHWB feature and the HWB
    ''' step.
    ''' </summary>
    Private Sub OpenHWB()
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Save, _
            FeatureTypeEnum.StateHWB) Then

                LoadCertificationStep(CertificationStepTypeEnum.HWB)

            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", NoPermissionForHWB), _
               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern for the Immunizations step, gated on the StateImmunization feature.
    ''' </summary>
    Private Sub OpenImmunization()
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Save, _
                FeatureTypeEnum.StateImmunization) Then

                LoadCertificationStep(CertificationStepTypeEnum.Immunizations)

            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", NoPermissionForImmunization), _
               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Needs Save access to StateVena. Before loading the step, it inspects the first VENA contact,
    ''' and after loading it refreshes the certification's risk factors from the service.
    ''' </summary>
    Private Sub OpenVENA()
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Save, _
            FeatureTypeEnum.StateVena) Then
                If Not mParticipant.VenaContacts Is Nothing AndAlso mParticipant.VenaContacts.Count > 0 Then
                    ' Only the first contact is tested. The guard fires when that contact was
                    ' dated today but its CertStartDate still holds the default Date value,
                    ' meaning no certification start was stored with it.
                    If mParticipant.VenaContacts(0).ContactDate = Date.Today AndAlso _
                        mParticipant.VenaContacts(0).CertStartDate = #12:00:00 AM# Then
                        ' If ThrowStandardMessage raises, the step is not loaded and the Catch
                        ' below reports the error through HandleException.
                        ResourceManager.ThrowStandardMessage(10684, "nutrition assessment contact")
                    End If
                End If
                LoadCertificationStep(CertificationStepTypeEnum.NutritionAssessmentContacts)
                ' The contact list is re-read after LoadCertificationStep, so contacts added
                ' during the step count here. The fetched risk factors replace
                ' mParticipant.CertificationRiskFactors for the current CertificationId.
                If (Not mParticipant.VenaContacts Is Nothing AndAlso mParticipant.VenaContacts.Count > 0) Then
                    mParticipant.CertificationRiskFactors = ServiceAgents.Instance.ParticipantServicesAgent().GetCertificationRiskFactors(mParticipant.Certification.CertificationId)
                End If

            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", NoPermissionForVENA), _
               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Hands copies of the participant and its risk factors to the dialog, so a cancelled dialog
    ''' leaves mParticipant untouched. Only an OK result replaces mParticipant with a copy of the
    ''' dialog's participant.
    ''' </summary>
    Private Sub OpenRiskFactors()

        ' One history manager is shared by the OK and Cancel branches below.
        Dim certHistoryMgr As New CertHistoryManager
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Save, _
            FeatureTypeEnum.CertificationRiskFactor) Then
                Dim certRiskFactors As New WIC.Participant.RiskFactors()
                ' With no current certification, the dialog receives an empty RiskFactors
                ' collection and no CertificationId or WicStatusCode.
                If Not mParticipant.Certification Is Nothing Then
                    certRiskFactors = CType(mParticipant.CertificationRiskFactors.Copy, RiskFactors)
                End If
                Dim riskFactorForm As New frmCertificationRiskFactors()

                With riskFactorForm
                    .Participant = CType(mParticipant.Copy(), WIC.Participant.Participant)
                    .StateWicId = mParticipant.Member.StateWicId
                    If Not mParticipant.Certification Is Nothing Then
                        .CertificationId = mParticipant.Certification.CertificationId
                        .WicStatusCode = mParticipant.Certification.WicStatusCode
                    End If
                    .DateOfBirth = mParticipant.Member.DateOfBirth
                    .CertificationRiskFactors = certRiskFactors
                End With
                If riskFactorForm.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                    Dim isDataPresent As Boolean
                    ' From here on, mParticipant refers to the edited copy, so later reads see the
                    ' dialog's changes.
                    mParticipant = CType(riskFactorForm.Participant.Copy, WIC.Participant.Participant)
                    If Not mParticipant.CertificationRiskFactors Is Nothing Then
                        isDataPresent = False
                        ' The risk-factor step counts as done only if at least one factor belongs
                        ' to the current certification. For example, factors with CertificationId
                        ' 7 and 9 under certification 9 set isDataPresent after the second item.
                        For Each rf As RiskFactor In mParticipant.CertificationRiskFactors

                            If (rf.CertificationId = mParticipant.Certification.CertificationId) Then
                                isDataPresent = True
                                Exit For
                            End If
                        Next
                        If isDataPresent = True Then
                            certHistoryMgr.UpdateCertHistory(mParticipant, CertStepType.RiskFactors, CertificationStepTypeEnum.HighRisk, True)
                        End If
                    End If

                    ' The risk factor display is reloaded from the new mParticipant before the
                    ' pregnancy and breastfeeding check runs.
                    LoadRiskFactors()
                    ' When ValidatePregnantAndBreastfeeding(False) fails, the health information
                    ' step is written back with False instead of True.
                    If ValidatePregnantAndBreastfeeding(False) = False Then
                        certHistoryMgr.UpdateCertHistory(mParticipant, CertStepType.HealthInfo, CertificationStepTypeEnum.HealthInformation, False)
                    End If
                Else
                    ' A cancelled dialog can still mark the risk-factor step. If factors for this
                    ' certification already exist on the unchanged mParticipant, the history is
                    ' updated the same way as in the OK branch.
                    If Not mParticipant.CertificationRiskFactors Is Nothing Then
                        Dim isDataPresent As Boolean = False
                        For Each rf As RiskFactor In mParticipant.CertificationRiskFactors
                            If (rf.CertificationId = mParticipant.Certification.CertificationId) Then
                                isDataPresent = True
                                Exit For
                            End If
                        Next
                        If isDataPresent = True Then
                            certHistoryMgr.UpdateCertHistory(mParticipant, CertStepType.RiskFactors, CertificationStepTypeEnum.HighRisk, True)
                        End If
                    End If
                End If

                ' The dialog is disposed after either branch, but not if an exception jumps to the
                ' Catch first.
                riskFactorForm.Dispose()
                certRiskFactors = Nothing
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", NoPermissionForRiskFactors), _
               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the Referrals step when the staff member has Save access to StateReferral.
    ''' </summary>
    Private Sub OpenReferrals()
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Save, _
            FeatureTypeEnum.StateReferral) Then

                LoadCertificationStep(CertificationStepTypeEnum.Referrals)

            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", NoPermissionForReferrals), _
               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the NutritionEducation step, gated on Save access to the CounselingSession feature.
    ''' </summary>
    Private Sub OpenNutritionEducation()
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Save, _
            FeatureTypeEnum.CounselingSession) Then

                LoadCertificationStep(CertificationStepTypeEnum.NutritionEducation)

            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", NoPermissionForNutrition), _
               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Unlike the other steps, either Save or Assign access to FoodPrescription is enough to open
    ''' this step.
    ''' </summary>
    Private Sub OpenFoodPrescription()
        Try
            If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Save, _
            FeatureTypeEnum.FoodPrescription) OrElse ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Assign, FeatureTypeEnum.FoodPrescription)) Then

                LoadCertificationStep(CertificationStepTypeEnum.FoodPrescription)

            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", NoPermissionForFoodPrescription), _
               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the health note dialog for the current certification's start date and records the
    ''' SOAPNotes step only when the dialog returns OK. This reads mParticipant.Certification
    ''' directly, so a missing certification raises an error, which HandleException reports.
    ''' </summary>
    Private Sub OpenSOAPNotes()
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Save, _
            FeatureTypeEnum.StateSOAPNote) Then

                Dim ofrmCreateHealthNote As New frmCreateHealthNote

                With ofrmCreateHealthNote
                    .Participant = Participant
                    .NoteType = "0"
                    .CertStartDate = mParticipant.Certification.StartDate
                    .CurrentApplicationAreaCode = "16"
                    If ofrmCreateHealthNote.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                        Dim certHstMgr As New CertHistoryManager
                        certHstMgr.UpdateCertHistory(mParticipant, CertStepType.SOAPNotes, CertificationStepTypeEnum.SOAPNotes, True)
                    End If
                End With
                ofrmCreateHealthNote.Dispose()

            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", NoPermissionForSoapNote), _
               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Shows EBT household demographics for the participant. It reuses an existing household
    ''' account when one loads; otherwise it builds a new account from member and household fields.
    ''' The step is recorded only on OK.
    ''' </summary>
    Private Sub OpenEBTHouseholdDemo()
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Save, _
            FeatureTypeEnum.EBTHouseholdDemographics) Then

                ' The demographics control is created only to call LoadEBTHouseholdAccount and is
                ' released right afterwards. It is never shown.
                Dim participantDemo As New ctlDemographics
                participantDemo.Participant = mParticipant
                Dim accountDetail As EBTHouseholdAccount = participantDemo.LoadEBTHouseholdAccount()
                participantDemo = Nothing

                ' When no account exists, a fresh one is built on an empty dsEBTHouseholdAccount
                ' tagged with the machine name. It is seeded with the LetterGeneration action code
                ' and the member's name, birth date, clinic, and household mailing, phone and
                ' language data.
                If (accountDetail Is Nothing AndAlso accountDetail Is Nothing) Then
                    accountDetail = New EBTHouseholdAccount(New WIC.Participant.dsEBTHouseholdAccount, System.Environment.MachineName)
                    accountDetail.AddDemographicInfo(mParticipant.Member.HouseholdId, Common.Utilities.EBTHouseholdAccountActionCode.LetterGeneration, mParticipant.Household.Telephone1, mParticipant.Member.FirstName, mParticipant.Member.MiddleInitial, mParticipant.Member.LastName, mParticipant.Household.MailAddress, "", mParticipant.Household.MailCity, mParticipant.Household.MailState, mParticipant.Household.MailZip, mParticipant.Member.DateOfBirth, mParticipant.Member.ClinicId, CType(mParticipant.Household.LanguagePreferenceCode, Char))
                End If

                Dim ofrmEBTHouseholdDemo As New frmEBTHouseholdDemo
                ofrmEBTHouseholdDemo.Participant = mParticipant
                ofrmEBTHouseholdDemo.ServiceSite = mServiceSite
                ofrmEBTHouseholdDemo.EBTHouseholdAccount = accountDetail
                ' Called without an owner, unlike the other dialogs here, which pass Me.
                If ofrmEBTHouseholdDemo.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Dim certHstMgr As New CertHistoryManager
                    certHstMgr.UpdateCertHistory(mParticipant, CertStepType.EBTHouseholdDemographics, CertificationStepTypeEnum.EBTHouseholdDemographics, True)
                End If
                ofrmEBTHouseholdDemo.Dispose()
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "access EBT Household Demographics."), _
              MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Requires Review access rather than Save. This method has no Try/Catch, so any exception
    ''' reaches the caller. On OK, the edited Member replaces mParticipant.Member before the
    ''' household member display is reloaded and the CPAFollowup step is recorded.
    ''' </summary>
    Private Sub OpenCPAFollowup()
        If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Review, FeatureTypeEnum.CPAFollowUpMemberCertStart)) Then
            Dim cpaFollowupForm As New frmCPAFollowup
            cpaFollowupForm.Member = mParticipant.Member
            If cpaFollowupForm.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                mParticipant.Member = cpaFollowupForm.Member
                Me.LoadHouseholdMemberInfo()
                Dim certHstMgr As New CertHistoryManager
                certHstMgr.UpdateCertHistory(mParticipant, CertStepType.CPAFollowUp, CertificationStepTypeEnum.CPAFollowup, True)
            End If
            cpaFollowupForm.Dispose()
        Else
            MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5043)), _
            MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)
        End If
    End Sub

    ''' <summary>
    ''' Which permission counts depends on the service site. A site that can issue EBT needs
    ''' CanUseEBT, and one that cannot needs CanUsePaperCheck. For example, an EBT site with a staff
    ''' member holding only CanUsePaperCheck is refused with resource 5033. With no service site
    ''' both flags are False, so the user is also refused.
    ''' </summary>
    Private Sub OpenIssueChecks()
        Try
            Dim canUsePaperCheck As Boolean = (Not mServiceSite Is Nothing AndAlso Not (mServiceSite.CanIssueEbt) AndAlso (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Save, FeatureTypeEnum.CanUsePaperCheck)))
            Dim canUseEbt As Boolean = (Not mServiceSite Is Nothing AndAlso (mServiceSite.CanIssueEbt) AndAlso (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Save, FeatureTypeEnum.CanUseEBT)))
            If (canUsePaperCheck Or canUseEbt) Then
                ' Passing permission ends the certification through EndCertification(True).
                EndCertification(True)
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5033)), _
               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True as soon as any household member in mMembers has the Child status code, and
    ''' False for an empty list.
    ''' </summary>
    Private Function DoesChildExists() As Boolean
        Dim childexists As Boolean = False
        Dim mem As Member
        For Each mem In mMembers
            If mem.WicStatusCode = WicStatusCode.Child Then
                childexists = True
                Exit For
            End If
        Next
        Return childexists
    End Function
    ''' <summary>
    ''' Same linear scan as DoesChildExists, looking for the Infant status code.
    ''' </summary>
    Private Function DoesInfantExists() As Boolean
        Dim infantexists As Boolean = False
        Dim mem As Member
        For Each mem In mMembers
            If mem.WicStatusCode = WicStatusCode.Infant Then
                infantexists = True
                Exit For
            End If
        Next
        Return infantexists
    End Function
    ''' <summary>
    ''' Warns when a homeless household's verification date is set and more than 30 days old. When
    ''' the date is stale, every member in mMembers is listed, not only the participant. Returns
    ''' True exactly when the warning was shown.
    ''' </summary>
    Private Function ValidateHomelessVerifiedDate() As Boolean
        Dim sb As New System.Text.StringBuilder()
        Dim flag As Boolean = False
        ' DateDiff counts whole days from the verified date to today. A date 31 days back gives 31
        ' > 30 and is flagged, while exactly 30 days is not.
        If Not mParticipant.Household Is Nothing AndAlso (mParticipant.Household.IsHomeless And Not mParticipant.Household.HomeLessVerifiedDate = Nothing And
            DateDiff(DateInterval.Day, CDate(mParticipant.Household.HomeLessVerifiedDate), Date.Today) > 30) Then
            For Each mem As Member In mMembers
                sb.Append(mem.StateWicId)
                sb.Append(" ")
                sb.Append(mem.LastName)
                sb.Append(",")
                sb.Append(mem.FirstName)
                sb.Append(Environment.NewLine)
            Next

        End If
        ' Trimming ignores the trailing newline, so an empty member list or a non-stale date shows
        ' nothing and returns False.
        If (sb.ToString().Trim().Length > 0) Then
            flag = True
            Dim verifierMSg As New System.Text.StringBuilder
            verifierMSg.Append(mResourceManager.GetString(10022))
            verifierMSg.Append(Environment.NewLine)
            verifierMSg.Append(sb.ToString)
            verifierMSg.Append(mResourceManager.GetString(10046))
            MsgBox(verifierMSg.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)
        End If
        Return flag
    End Function

    ''' <summary>
    ''' Lists the child and each postpartum infant unless the record is both currently breastfed and
    ''' has a breastfeeding verification date of today. A record that is not breastfed is therefore
    ''' listed too. The message uses header 10022 and footer 10035.
    ''' </summary>
    Private Function ValidateVerifiedDateOfInfantOrChildren() As Boolean
        Dim sb As New System.Text.StringBuilder()
        Dim flag As Boolean = False
        If Not Participant.Child Is Nothing Then
            If Not (Participant.Child.IsCurrentlyBreastfed And Participant.Child.BfVerifiedDate = Date.Today) Then
                sb.Append(Participant.Child.StateWicId)
                sb.Append(" ")
                ' Names come from mMembers through GetName. If the id is not in that list, both
                ' name parts come back empty and only the id and separators appear.
                sb.Append(GetName(Participant.Child.StateWicId, True))
                sb.Append(",")
                sb.Append(GetName(Participant.Child.StateWicId, False))
                sb.Append(Environment.NewLine)
            End If
        End If
        If (Not (mParticipant.PostPartumInfants Is Nothing) AndAlso mParticipant.PostPartumInfants.Count > 0) Then
            Dim ppi As WIC.Participant.PostPartumInfant
            For Each ppi In mParticipant.PostPartumInfants
                ' And is not short-circuited here, so both properties are read for every infant
                ' even when the first is False.
                If Not (ppi.IsCurrentlyBreastfed And ppi.BreastfeedingVerifiedDate = Date.Today) Then
                    sb.Append(ppi.StateWicId)
                    sb.Append(" ")
                    sb.Append(GetName(ppi.StateWicId, True))
                    sb.Append(",")
                    sb.Append(GetName(ppi.StateWicId, False))
                    sb.Append(Environment.NewLine)
                End If
            Next
        End If

        If (sb.ToString().Trim().Length > 0) Then
            flag = True
            Dim verifierMsg As New System.Text.StringBuilder
            verifierMsg.Append(mResourceManager.GetString(10022))
            verifierMsg.Append(Environment.NewLine)
            verifierMsg.Append(sb.ToString)
            verifierMsg.Append(mResourceManager.GetString(10035))
            MsgBox(verifierMsg.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)
        End If

        Return flag
    End Function
    ''' <summary>
    ''' Returns the last name when nameFlag is True and the first name when it is False, taken from
    ''' the first member whose StateWicId matches. Returns an empty string if none matches.
    ''' </summary>
    Private Function GetName(ByVal stateWicId As String, ByVal nameFlag As Boolean) As String
        Dim name As String = ""
        For Each mem As Member In mMembers
            If mem.StateWicId = stateWicId Then
                If nameFlag Then
                    name = mem.LastName
                Else
                    name = mem.FirstName
                End If
                Exit For
            End If
        Next
        Return name
    End Function
    ''' <summary>
    ''' Flags each member whose last check-use date is unset or lies further ahead than the allowed
    ''' future-benefits window. For example, with a window of 27 days, a date 30 days from today
    ''' gives 30 &gt; 27 and is listed, while 27 days is not.
    ''' </summary>
    Private Function IsInvalidIssueCheckDays() As Boolean
        Dim flag As Boolean = False
        Dim sb As New System.Text.StringBuilder()
        For Each mem As Member In mMembers
            ' Or evaluates both sides, so DateDiff also runs for members whose date is unset.
            If mem.LastDateToUseOnWicChecks = Nothing Or DateDiff(DateInterval.Day, Date.Today, mem.LastDateToUseOnWicChecks) > BusinessRules.GetAllowFutureBenefitsWithinDays() Then
                sb.Append(mem.StateWicId)
                sb.Append(" ")
                sb.Append(mem.LastName)
                sb.Append(",")
                sb.Append(mem.FirstName)
                sb.Append(Environment.NewLine)
            End If
        Next
        If (sb.ToString().Trim().Length > 0) Then
            Dim staleSb As New System.Text.StringBuilder
            flag = True
            staleSb.Append(mResourceManager.GetString(10022))
            staleSb.Append(Environment.NewLine)
            staleSb.Append(sb.ToString)
            ' Every "27" in resource text 10023 is replaced with the window currently returned by
            ' BusinessRules.
            staleSb.Append(mResourceManager.GetString(10023).Replace("27", CStr(BusinessRules.GetAllowFutureBenefitsWithinDays())))
            MsgBox(staleSb.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)
        End If

        Return flag
    End Function

#End Region
    ''' <summary>
    ''' Finds running processes named ParticipantList, takes the main window handle of the first one
    ''' with a non-empty window title, then restores and activates that window. If no process has a
    ''' titled window, the handle stays zero. Any exception is rethrown to the caller.
    ''' </summary>
    Public Sub Search()
        Try
            Dim OpenProcess As Process()
            Dim OpenWindow As Long = Nothing
            Dim WindowHandle As Long
            Dim WindowState As Long
            Dim SetActive As Long

            OpenProcess = WIC.Common.Utilities.GetProcessesByName("ParticipantList")

            If OpenProcess.Length > 0 Then
                For Each mProcess As Process In OpenProcess
                    ' A process with no visible main window reports an empty title, so it is
                    ' skipped in favour of one that has a window.
                    If mProcess.MainWindowTitle.Trim.Length > 0 Then
                        OpenWindow = mProcess.MainWindowHandle.ToInt32
                        Exit For
                    End If
                Next

                WindowHandle = OpenWindow
                ' OpenIcon restores the window if it is minimized, and SetForegroundWindow then
                ' brings it to the front.
                WindowState = OpenIcon(WindowHandle)
                SetActive = SetForegroundWindow(WindowHandle)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
