' Opens each step of the guided certification script, but only after checking the current staff
' member's permission for that step; a refusal shows resource message 5001 with its "#MSG#" token
' replaced by step-specific text. Some steps just hand off to LoadCertificationStep, while others
' open a modal dialog and, on OK, record the step through CertHistoryManager.UpdateCertHistory.
' The methods share the form's mParticipant, mMembers, mServiceSite and mResourceManager. Most
' exceptions go to HandleException, but OpenCPAFollowup lets them reach its caller and Search
' rethrows them. The validation helpers list offending members, show one message and return True
' when any member fails.
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports WIC.Windows.Participant

Partial Public Class frmMidCertificationAssessmentGuidedScript
    Inherits Form

#Region " Control flow enum type "
#End Region

#Region " Private Member Variables and Constants "

#Region "ENums"
#End Region

#End Region

#Region " Private Methods "
    Private Sub OpenHWB()
        Try
            ' Only Add access is accepted here; View or Update access alone leads to the refusal
            ' message.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, Security.FeatureTypeEnum.CertificationGuidedScriptHWB) = True Then
                LoadCertificationStep(CertificationStepTypeEnum.HWB)
            Else
                ' The step name is substituted into the shared resource text, so every refusal
                ' uses the same template with a different "#MSG#" value.
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", NoPermissionForHWB), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub OpenImmunization()
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, Security.FeatureTypeEnum.CertificationGuidedScriptImmunization) = True Then
                LoadCertificationStep(CertificationStepTypeEnum.Immunization)
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", NoPermissionForImmunization), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub OpenVENA()
        Try

            'Show the screen only if User has permission
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, Security.FeatureTypeEnum.CertificationGuidedScriptVENA) = True Then
                ' The step is loaded first. The risk-factor refresh below then reads
                ' mParticipant.Certification, so a participant without a certification raises an
                ' exception here, which goes to HandleException.
                LoadCertificationStep(CertificationStepTypeEnum.VENA)
                'In the event the step was completed on The Demographics Screen ,
                'Then force Risk Factors instead
                If Not mParticipant.VenaContacts Is Nothing AndAlso mParticipant.VenaContacts.Count > 0 Then
                    'Force Risk Factors
                    mParticipant.CertificationRiskFactors = ServiceAgents.Instance.ParticipantServicesAgent.GetCertificationRiskFactors(mParticipant.Certification.CertificationId)
                End If
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", NoPermissionForVENA), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub OpenRiskFactors()
        ' Created outside the Try. It is only used when the dialog returns OK and a risk factor
        ' matches the current certification.
        Dim lCertHisMgr As New CertHistoryManager
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, Security.FeatureTypeEnum.CertificationGuidedScriptRiskFactors) = True Then

                ' Starts as an empty RiskFactors. It is replaced only when a certification exists,
                ' so a participant without one gets an empty set in the dialog.
                Dim lCertRiskFactors As New Participant.RiskFactors
                If Not mParticipant.Certification Is Nothing Then
                    lCertRiskFactors = mParticipant.CertificationRiskFactors.Copy
                End If

                Dim lCertificationRiskFactorsForm As New frmCertificationRiskFactors
                With lCertificationRiskFactorsForm
                    ' The dialog gets what Copy returns, not mParticipant itself. mParticipant
                    ' changes only if the user confirms with OK.
                    .Participant = mParticipant.Copy
                    .StateWicId = mParticipant.Member.StateWicId
                    If Not mParticipant.Certification Is Nothing Then
                        .CertificationId = mParticipant.Certification.CertificationId
                        .WicStatusCode = mParticipant.Certification.WicStatusCode
                    End If
                    .DateOfBirth = mParticipant.Member.DateOfBirth
                    .CertificationRiskFactors = lCertRiskFactors
                End With

                ' On OK the dialog's participant replaces mParticipant, so any edits the user
                ' cancelled never reach the form.
                If lCertificationRiskFactorsForm.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                    mParticipant = lCertificationRiskFactorsForm.Participant.Copy
                    If Not mParticipant.CertificationRiskFactors Is Nothing Then
                        Dim lIsRiskFactorUpdated As Boolean = False
                        ' History is written at most once, and only when at least one risk factor
                        ' carries the current certification id. For example, with three risk
                        ' factors where one has the current id, the loop stops at that one and one
                        ' update is made.
                        For Each lRiskFactor As RiskFactor In mParticipant.CertificationRiskFactors
                            If lRiskFactor.CertificationId = mParticipant.Certification.CertificationId Then
                                lIsRiskFactorUpdated = True
                                Exit For
                            End If
                        Next
                        If lIsRiskFactorUpdated = True Then
                            lCertHisMgr.UpdateCertHistory(mParticipant, Common.Enums.CertStepType.RiskFactors, CertificationStepTypeEnum.RiskFactors, True)
                        End If
                    End If
                    ' The display is refreshed after any OK, even when no risk factor matched and
                    ' no history was written.
                    LoadRiskFactors()
                End If

                ' The dialog is disposed after either result, and the local set is released.
                lCertificationRiskFactorsForm.Dispose()
                lCertRiskFactors = Nothing
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", NoPermissionForRiskFactors), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub OpenReferrals()
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, Security.FeatureTypeEnum.CertificationGuidedScriptReferral) = True Then
                LoadCertificationStep(CertificationStepTypeEnum.Referral)
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", NoPermissionForReferrals), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub OpenNutritionEducation()
        Try
            Dim yes As Boolean = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, Security.FeatureTypeEnum.CertificationGuidedScriptNutritionEducation)
            If yes = True Then
                LoadCertificationStep(CertificationStepTypeEnum.NutritionEducation)
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", NoPermissionForNutrition), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub OpenFoodPrescription()
        Try
            ' Unlike the other steps, Food Prescription also accepts Update access, so a staff
            ' member with only Update access can still open it.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, Security.FeatureTypeEnum.CertificationGuidedScriptFoodPrescription) = True _
                OrElse ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, Security.FeatureTypeEnum.CertificationGuidedScriptFoodPrescription) Then
                LoadCertificationStep(CertificationStepTypeEnum.FoodPrescription)
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", NoPermissionForFoodPrescription), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The history update needs OK from the note dialog. Cancelling leaves the step unrecorded.
    ''' </summary>
    Private Sub OpenSOAPNotes()
        Dim lCreateHealthNoteForm As frmCreateHealthNote
        Dim lCertificationHistoryManager As CertHistoryManager

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, Security.FeatureTypeEnum.CertificationGuidedScriptSoapNote) = True Then
                lCreateHealthNoteForm = New frmCreateHealthNote
                With lCreateHealthNoteForm
                    ' The dialog gets the form's Participant property, while the start date and
                    ' the history update use mParticipant.
                    .Participant = Participant
                    .NoteType = "0"
                    ' This reads mParticipant.Certification without a check, so a participant
                    ' without a certification ends in HandleException.
                    .CertStartDate = mParticipant.Certification.StartDate
                    .CurrentApplicationAreaCode = "19"
                End With
                If lCreateHealthNoteForm.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                    lCertificationHistoryManager = New CertHistoryManager()
                    lCertificationHistoryManager.UpdateCertHistory(mParticipant, CertStepType.SOAPNotes, CertificationStepTypeEnum.SoapNote, True)
                End If
                lCreateHealthNoteForm.Dispose()
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", NoPermissionForSoapNote), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub OpenEBTHouseholdDemo()
        Try

            'Show the screen only if User has permission
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, Security.FeatureTypeEnum.VendorGuidedScriptEBTHouseholdDemo) = True Then
                ' The demographics control is created only to load any existing EBT household
                ' account for mParticipant. It is never shown.
                Dim lDemoControl As New ctlDemographics()
                Dim lEBTHouseholdAccount As EBTHouseholdAccount

                With lDemoControl
                    .Participant = mParticipant
                    lEBTHouseholdAccount = .LoadEBTHouseholdAccount
                End With
                ' When no account exists, a new one is built on a fresh dataset tagged with this
                ' machine's name. It is seeded with an Add action carrying the household's phone,
                ' mail address, city, state and zip, the member's name, date of birth and clinic,
                ' and the household's language preference.
                If lEBTHouseholdAccount Is Nothing AndAlso lEBTHouseholdAccount Is Nothing Then
                    lEBTHouseholdAccount = New EBTHouseholdAccount(New dsEBTHouseholdAccount, System.Environment.MachineName)

                    lEBTHouseholdAccount.AddDemographicInfo(mParticipant.Member.HouseholdId, Common.Utilities.EBTHouseholdAccountActionCode.Add, _
                    mParticipant.Household.Telephone1, mParticipant.Member.FirstName, _
                    mParticipant.Member.MiddleInitial, mParticipant.Member.LastName, _
                    mParticipant.Household.MailAddress, "", mParticipant.Household.MailCity, _
                    mParticipant.Household.MailState, mParticipant.Household.MailZip, mParticipant.Member.DateOfBirth, mParticipant.Member.ClinicId, mParticipant.Household.LanguagePreferenceCode)
                End If

                Dim lEBTHouseholdDemoForm As New frmEBTHouseholdDemo
                lEBTHouseholdDemoForm.Participant = mParticipant
                lEBTHouseholdDemoForm.ServiceSite = mServiceSite
                lEBTHouseholdDemoForm.EBTHouseholdAccount = lEBTHouseholdAccount

                ' Unlike the other dialogs here, this one is shown without an owner form.
                If lEBTHouseholdDemoForm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Dim lCertHisMgr As New CertHistoryManager
                    lCertHisMgr.UpdateCertHistory(mParticipant, CertStepType.EBTHouseholdDemographics, CertificationStepTypeEnum.EBTHouseholdDemographics, True)
                End If
                lEBTHouseholdDemoForm.Dispose()

            Else
                ' This refusal uses a literal phrase instead of a named message value.
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "access EBT Household Demographics."), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' This step checks View rather than Add access, and it has no Try block, so exceptions reach
    ''' the caller instead of HandleException.
    ''' </summary>
    Private Sub OpenCPAFollowup()
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, FeatureTypeEnum.CertificationGuidedScriptCPAFollowup) Then
            Dim lCPAFollowupForm As New frmCPAFollowup
            With lCPAFollowupForm
                .Member = mParticipant.Member
            End With
            ' On OK the edited member replaces mParticipant.Member. Household member info is
            ' reloaded before the history update, so the display reflects the change first.
            If lCPAFollowupForm.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                mParticipant.Member = lCPAFollowupForm.Member
                LoadHouseholdMemberInfo()
                Dim lCertHistoryManager As New CertHistoryManager
                lCertHistoryManager.UpdateCertHistory(mParticipant, Common.Enums.CertStepType.CPAFollowUp, CertificationStepTypeEnum.CPAFollowup, True)
            End If
            lCPAFollowupForm.Dispose()
        Else
            ' The refusal text comes from resource 5043, not from a named constant.
            MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5043D)), MsgBoxStyle.Exclamation, MessageBoxCaption)
            Exit Sub
        End If
    End Sub

    Private Sub OpenIssueChecks()
        Dim IsIssueChecksRegistered As Int32
        Dim IsIssueChecksEbtRegistered As Int32

        Try


            ' Which permission is checked depends on the site. Non-EBT sites need the issue-checks
            ' feature, and EBT sites need the EBT issue-checks feature. When mServiceSite is
            ' Nothing, neither flag is set and the refusal is shown.
            If Not mServiceSite Is Nothing AndAlso (Not mServiceSite.CanIssueEbt) Then
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, Security.FeatureTypeEnum.certificationGuidedScriptIssueChecks) Then
                    IsIssueChecksRegistered = 1
                End If
            End If

            If Not mServiceSite Is Nothing AndAlso mServiceSite.CanIssueEbt Then
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, Security.FeatureTypeEnum.CertificationGuidedScriptEBTIssueChecks) Then
                    IsIssueChecksEbtRegistered = 1
                End If
            End If

            ' The flags are Int32 values of 0 or 1. For example, 1 Or 0 gives 1, which converts to
            ' True, so either permission is enough to end the certification.
            If (IsIssueChecksRegistered Or IsIssueChecksEbtRegistered) Then
                ' EndCertification is called with True only after one of the site-appropriate
                ' permissions has been confirmed.
                EndCertification(True)
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5033D)), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try


    End Sub

    ''' <summary>
    ''' Stops at the first member in mMembers with Child status. An empty member list gives False.
    ''' </summary>
    Private Function DoesChildExists() As Boolean
        DoesChildExists = False
        For Each lMember As Participant.Member In mMembers
            If lMember.WicStatusCode = WicStatusCode.Child Then
                DoesChildExists = True
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Same scan as DoesChildExists, but it looks for Infant status.
    ''' </summary>
    Private Function DoesInfantExists() As Boolean
        DoesInfantExists = False
        For Each lMember As Participant.Member In mMembers
            If lMember.WicStatusCode = WicStatusCode.Infant Then
                DoesInfantExists = True
                Exit For
            End If
        Next
    End Function


    'CPA Feature WIC Checks History: Home Less Verified Date should be current date
    Private Function ValidateHomelessVerifiedDate() As Boolean
        Dim lParticipantName As New System.Text.StringBuilder
        Dim lInvalidParticipant As Boolean = False
        'WCHP-359-- Issue when we change Cert status back to previous status & start the cert again after 30 days, we are not populating the verified date to be the current date. Its still holding old date.
        If Not mParticipant.Household Is Nothing AndAlso (mParticipant.Household.IsHomeless And mParticipant.Household.HomeLessVerifiedDate <> Nothing And DateDiff(DateInterval.Day, mParticipant.Household.HomeLessVerifiedDate, Date.Today) > 30) Then
            ' When the household is flagged, every member in mMembers is listed, one line each as
            ' "StateWicId Last,First".
            For Each lMember As Member In mMembers
                lParticipantName.Append(lMember.StateWicId)
                lParticipantName.Append(" ")
                lParticipantName.Append(lMember.LastName)
                lParticipantName.Append(",")
                lParticipantName.Append(lMember.FirstName)
                lParticipantName.Append(vbNewLine)
            Next
        End If

        ' A non-empty list means at least one participant failed. The message is resource 10022, a
        ' new line, the list, then resource 10046, and the method returns True.
        If lParticipantName.ToString.Trim.Length > 0 Then
            lInvalidParticipant = True
            Dim lMessageToUser As New Text.StringBuilder
            With lMessageToUser
                .Append(mResourceManager.GetString(10022D))
                .Append(vbNewLine)
                .Append(lParticipantName.ToString)
                .Append(mResourceManager.GetString(10046D))
            End With
            MsgBox(lMessageToUser.ToString, MsgBoxStyle.Exclamation, MessageBoxCaption)
        End If
        Return lInvalidParticipant

    End Function


    'CPA Feature WIC Checks History: Infant Verified Date should be current date else throw an error
    Private Function ValidateVerifiedDateOfInfantOrChildren() As Boolean
        Dim lParticipantName As New System.Text.StringBuilder
        Dim lInvalidParticipant As Boolean = False
        ' Checks the form's Participant.Child. Its breastfeeding verification must be dated today,
        ' so a date of yesterday already fails.
        If Not Participant.Child Is Nothing AndAlso (Participant.Child.IsCurrentlyBreastfed And Participant.Child.BfVerifiedDate <> Date.Today) Then
            lParticipantName.Append(Participant.Child.StateWicId)
            lParticipantName.Append(" ")
            ' Names are looked up in mMembers by StateWicId. If the id is not found, both names
            ' are empty, but the id still makes the list non-empty, so validation still fails.
            lParticipantName.Append(GetName(Participant.Child.StateWicId, True))
            lParticipantName.Append(",")
            lParticipantName.Append(GetName(Participant.Child.StateWicId, False))
            lParticipantName.Append(vbNewLine)
        End If
        If Not mParticipant.PostPartumInfants Is Nothing AndAlso mParticipant.PostPartumInfants.Count > 0 Then
            ' Every post-partum infant currently breastfed must also have a verification date
            ' equal to today. Each one that does not adds its own line.
            For Each lInfant As PostPartumInfant In mParticipant.PostPartumInfants
                If lInfant.IsCurrentlyBreastfed And lInfant.BreastfeedingVerifiedDate <> Date.Today Then
                    lParticipantName.Append(lInfant.StateWicId)
                    lParticipantName.Append(" ")
                    lParticipantName.Append(GetName(lInfant.StateWicId, True))
                    lParticipantName.Append(",")
                    lParticipantName.Append(GetName(lInfant.StateWicId, False))
                    lParticipantName.Append(vbNewLine)
                End If
            Next
        End If

        ' Uses the same message layout as the homeless check, but ends with resource 10035. True
        ' means at least one child or infant failed.
        If lParticipantName.ToString.Trim.Length > 0 Then
            lInvalidParticipant = True
            Dim lMessageToUser As New Text.StringBuilder
            With lMessageToUser
                .Append(mResourceManager.GetString(10022D))
                .Append(vbNewLine)
                .Append(lParticipantName.ToString)
                .Append(mResourceManager.GetString(10035D))
            End With
            MsgBox(lMessageToUser.ToString, MsgBoxStyle.Exclamation, MessageBoxCaption)
        End If

        Return lInvalidParticipant

    End Function

    ''' <summary>
    ''' When nameFlag is True this returns the last name, otherwise the first name, of the first
    ''' member whose StateWicId matches. When nothing matches, it returns "".
    ''' </summary>
    Private Function GetName(ByVal stateWicId As String, ByVal nameFlag As Boolean) As String
        GetName = ""
        For Each lMember As Member In mMembers
            If lMember.StateWicId = stateWicId Then
                If nameFlag Then
                    GetName = lMember.LastName
                    Exit For
                End If
                GetName = lMember.FirstName
                Exit For
            End If
        Next
    End Function

    'CPA Feature WIC Checks History: check how many days is allowed to issue benefits for future months , if its more than allowed days , throw an error for issue checks
    Private Function IsInvalidIssueCheckDays() As Boolean

        Dim lParticipantName As New System.Text.StringBuilder
        Dim lInvalidParticipant As Boolean = False
        For Each lMember As Member In mMembers
            ' A member fails when LastDateToUseOnWicChecks is unset, or when it lies more than the
            ' allowed number of days after today. For example, with an allowed value of 30, a date
            ' 35 days ahead gives 35 > 30 and fails, while past dates give negative differences
            ' and pass. Or does not short-circuit, so DateDiff also runs on an unset date, which
            ' the first test already flags.
            If lMember.LastDateToUseOnWicChecks = Nothing Or (DateDiff(DateInterval.Day, Date.Today, lMember.LastDateToUseOnWicChecks) > BusinessRules.GetAllowFutureBenefitsWithinDays) Then
                lParticipantName.Append(lMember.StateWicId)
                lParticipantName.Append(" ")
                lParticipantName.Append(lMember.LastName)
                lParticipantName.Append(",")
                lParticipantName.Append(lMember.FirstName)
                lParticipantName.Append(vbNewLine)
            End If
        Next

        ' Any listed member makes the method return True after the message is shown, so the caller
        ' can block issuing checks.
        If lParticipantName.ToString.Trim.Length > 0 Then
            lInvalidParticipant = True
            Dim lMessageToUser As New Text.StringBuilder
            With lMessageToUser
                .Append(mResourceManager.GetString(10022D))
                .Append(vbNewLine)
                .Append(lParticipantName.ToString)
                ' Only the resource text has its "27" replaced by the allowed-days rule; the
                ' member lines above are left as they are.
                .Append(mResourceManager.GetString(10023D).Replace("27", CStr(BusinessRules.GetAllowFutureBenefitsWithinDays)))
            End With
            ' The user sees one combined message for all failing members rather than one message
            ' each.
            MsgBox(lMessageToUser.ToString, MsgBoxStyle.Exclamation, MessageBoxCaption)
        End If

        Return lInvalidParticipant
    End Function

#End Region

#Region "Search Participant is minimised"

    ''' <summary>
    ''' Restores and brings to the front a running "ParticipantList" process window, if one exists.
    ''' Nothing happens when no such process is running.
    ''' </summary>
    Public Sub Search()
        Try
            Dim processes() As Process = WIC.Common.Utilities.GetProcessesByName("ParticipantList")
            Dim lRetVal As Long

            If processes.Length() > 0 Then

                Dim lWindowHwmd As Long
                Dim lProcess As Process

                ' The first process whose main window title is not blank supplies the handle.
                ' Processes without a visible titled window are skipped.
                For Each lProcess In processes

                    If lProcess.MainWindowTitle.Trim.Length > 0 Then
                        ' The handle is read with ToInt32 and stored in a Long. If no process has
                        ' a title, the handle stays 0 and is still passed to the calls below.
                        lWindowHwmd = lProcess.MainWindowHandle.ToInt32

                        Exit For

                    End If
                Next

                ' The window is restored from minimized before being activated. The return values
                ' are kept in lRetVal but never checked.
                lRetVal = OpenIcon(lWindowHwmd)

                lRetVal = SetForegroundWindow(lWindowHwmd)

            End If

        Catch ex As Exception
            ' The exception is passed on to the caller rather than handled with HandleException
            ' like the other methods here.
            Throw ex
        End Try

    End Sub

#End Region

End Class
