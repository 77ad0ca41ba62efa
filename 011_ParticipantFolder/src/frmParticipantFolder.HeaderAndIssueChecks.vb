' Keeps the participant folder's title, tab colors and menu items in step with the loaded
' participant's certification and status, and runs the folder's actions: notes, waiting list,
' appointments, closing back to the participant list, and benefit issuance. Nearly every method
' reads the shared mParticipant field and its Certification, Member and Household, so the
' participant must be loaded before they run. Actions that open another dialog first call
' SaveChanges and stop if it returns False. They then check a staff permission and show a
' resource-based message if it is missing. IssueChecks waits on the household lock, shows the
' issuance dialog, then reloads the participant, replaces mOriginalParticipant and refreshes the
' controls.
Imports WIC.Common
Imports WIC.Shared
Imports WIC.Shared.Security
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Participant
Imports WIC.LocalCache
Imports WIC.Security
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Windows.FoodInstruments
Imports WIC.Windows.Common
Imports WIC.Windows.Calendar
Imports WIC.Windows.Participant
Imports WIC.Reporting
Imports WIC.Messages.AppStateListener
Imports WIC.Utilities
Imports System.Runtime.InteropServices
Imports WIC.ServiceAgents
Partial Public Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "      Declarations    "

    'Boolean Flag: Determine if form is loading or not

    'IM-1965 - Set to True when notice is created in CreatePbfNewInfantEligibilityLetter in frmProgramBeneDeterm 

#End Region

#Region "      Constants and ReadOnlys     "

#End Region

#Region "      Public Procedures       "

    ''' <summary>
    ''' Decides which certification menu items are usable. A pending certification with a real start
    ''' date enables removal and disables VOC certification. Otherwise removal is off, and VOC
    ''' certification is on only when the certification is not valid. With no certification at all,
    ''' VOC certification is enabled and RemovedIncompleteCert keeps whatever value it had.
    ''' </summary>
    Private Sub SetMenuItemRemoveIncompleteCert()

        'Set Remove Incomplete cert
        If Not mParticipant.Certification Is Nothing Then
            ' DateTime.MinValue marks a start date that was never set, so a pending certification
            ' without a start date falls to the Else branch.
            If mParticipant.Certification.IsPending AndAlso
                        Not DateTime.Compare(mParticipant.Certification.StartDate, DateTime.MinValue) = 0 Then

                miRemoveIncompleteCert.Enabled = True
                ' The flag is False while an incomplete certification is still removable, and it
                ' is set True in the Else branch below.
                RemovedIncompleteCert = False
                miVocCertification.Enabled = False

            Else

                miRemoveIncompleteCert.Enabled = False
                If Not mParticipant.Certification.IsValid() Then
                    miVocCertification.Enabled = True
                Else
                    miVocCertification.Enabled = False
                End If
                RemovedIncompleteCert = True

            End If

        Else

            miRemoveIncompleteCert.Enabled = False
            miVocCertification.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' ShowDialog does not dispose the form when it closes, so the dialog is disposed explicitly
    ''' once it returns.
    ''' </summary>
    Private Sub InvokeWaitingListDialog()
        Dim dialog As frmWaitingListManager = New frmWaitingListManager
        dialog.ShowDialog()
        dialog.Dispose()
    End Sub

    ''' <summary>
    ''' Builds a list item either from a statewide search or from the participant in memory. With a
    ''' non-empty ID, the search passes that ID as the second criterion with every other criterion
    ''' empty, and the first result is returned. Otherwise fields are copied from
    ''' mParticipant.Member, and certification dates are added only when a certification exists.
    ''' </summary>
    Private Function CreateParticipantListItem(ByVal stateWicId As String) As ParticipantListItem

        Dim items As ParticipantListItems
        ' This new instance is kept only in the Else branch; the search branch replaces it with
        ' the first search result.
        Dim item As ParticipantListItem = New ParticipantListItem

        ' Use state wic id if it has been provided, otherwise get the data from mParticipant object
        If stateWicId <> "" Then
            items = Instance.ParticipantServicesAgent.SearchStatewide("", stateWicId, "", "", "", "", "", "", "", "", "", "")
            item = items(0)
        Else
            item.FirstName = mParticipant.Member.FirstName
            item.MiddleInitial = mParticipant.Member.MiddleInitial
            item.StateWicId = mParticipant.Member.StateWicId
            item.HouseholdId = mParticipant.Member.HouseholdId
            item.LastName = mParticipant.Member.LastName
            item.DateOfBirth = mParticipant.Member.DateOfBirth
            item.AgencyId = mParticipant.Member.AgencyId
            item.ClinicId = mParticipant.Member.ClinicId
            item.SSN = mParticipant.Member.SocialSecurityNumber
            ' The dictionary description is looked up only for a non-blank code; a blank code
            ' leaves IssuanceFrequency at its default.
            If mParticipant.Member.IssuanceFrequencyCode.Trim.Length > 0 Then
                item.IssuanceFrequency = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ParticipantIssuanceFrequency, mParticipant.Member.IssuanceFrequencyCode, False)
            End If
            ' Any code other than "M", including a blank one, is shown as "Female".
            If mParticipant.Member.GenderCode = "M" Then
                item.Gender = "Male"
            Else
                item.Gender = "Female"
            End If
            item.LastDateToUseWicChecks = mParticipant.Member.LastDateToUseOnWicChecks
            item.WicStatus = ParticipantUtils.GetWicStatusDescription(mParticipant.Member.WicStatusCode)
            'Copy over Auth and cert data
            If Not mParticipant.Certification Is Nothing Then
                item.CertEffDate = mParticipant.Certification.EffectiveDate
                item.CertEndDate = mParticipant.Certification.EndDate
                item.TerminationDate = mParticipant.Certification.TerminationDate
                item.TermReason = mParticipant.Certification.TerminationReasonCode
                item.LastDateToUseWicChecks = mParticipant.Member.LastDateToUseOnWicChecks
            End If
        End If

        Return item

    End Function

    ''' <summary>
    ''' Builds the title from the member's name, status, birth date, IDs, LMP date, pending
    ''' certification ID and whether the certification is valid. Errors are reported through
    ''' HandleException instead of being thrown to the caller.
    ''' </summary>
    Private Sub SetFormHeader()
        Try
            Dim lmpDt As DateTime
            'Set Header(title)
            If mParticipant.Member.WicStatusCode = Enums.WicStatusCode.Pregnant And Not mParticipant.Pregnancy Is Nothing Then
                lmpDt = mParticipant.Pregnancy.LmpStartDate
            Else
                lmpDt = DateTime.MinValue
            End If

            Me.Text = "PF" & WIC.Common.Utilities.GetParticipantDescription(mParticipant.Member.FirstName, mParticipant.Member.MiddleInitial, mParticipant.Member.LastName,
                                                                           mParticipant.Member.WicStatusCode, mParticipant.Member.DateOfBirth,
                                                                           mParticipant.Member.StateWicId, mParticipant.Member.HouseholdId, lmpDt, mParticipant.Member.PendingCertificationId, IsValidCertification())

            Dim settings As SessionSettings = New SessionSettings
            ' The loaded settings decide the title prefix below; the object created by New on the
            ' previous line is replaced and never used.
            settings = SessionSettings.Load()
            ' Offline sessions get "[MIMETO] " in front of the title, ahead of "PF".
            If Not settings.IsOnLine Then
                Me.Text = "[MIMETO] " & Me.Text
            End If
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        End Try
    End Sub

    ''' <summary>
    ''' Tabs turn yellow for high-risk participants, but only once mIsFormLoading is False. While
    ''' the form is loading, or for a participant who is not high risk, every tab is reset to the
    ''' tab control's own client-area color. Client areas use the system control color in both
    ''' cases. Errors go to HandleException.
    ''' </summary>
    Private Sub SetTabColors()

        Try
            ' Captured before either loop, so restoring uses the control-level color rather than
            ' any yellow already applied to individual tabs.
            Dim normalColor As Color = utcParticipantFolder.ClientAreaAppearance.BackColor
            Dim tabpage As Infragistics.Win.UltraWinTabControl.UltraTab

            If mIsFormLoading = False And IsHighRisk(mParticipant) Then
                utcParticipantFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
                For Each tabpage In utcParticipantFolder.Tabs
                    tabpage.Appearance.BackColor = Color.Yellow
                    tabpage.Appearance.BackColor2 = Color.Yellow
                    tabpage.ClientAreaAppearance.BackColor = SystemColors.Control
                    tabpage.ClientAreaAppearance.BackColor2 = SystemColors.Control

                Next
            Else

                utcParticipantFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.True
                For Each tabpage In utcParticipantFolder.Tabs
                    tabpage.Appearance.BackColor = normalColor
                    tabpage.Appearance.BackColor2 = normalColor
                    tabpage.ClientAreaAppearance.BackColor = SystemColors.Control
                    tabpage.ClientAreaAppearance.BackColor2 = SystemColors.Control
                Next
            End If

        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        End Try

    End Sub

    ''' <summary>
    ''' The notice item is enabled only in a mode other than unlaunchable or offline, and only when
    ''' the participant is loaded, breastfeeding, and the largest breastfeeding amount across all
    ''' infants equals "5". In unlaunchable or offline mode no service call is made.
    ''' </summary>
    Private Sub SetPbfMomMenuEnabledState()
        Dim applicationMode As Utilities.ApplicationModeType = Utilities.ApplicationMode
        If applicationMode = Utilities.ApplicationModeType.Unlaunchable OrElse applicationMode = Utilities.ApplicationModeType.Offline Then
            Me.miGenerateNoticetoPBFMom.Enabled = False
        Else
            ' Only do participant retrieval if it has not already been retrieved
            If mParticipant Is Nothing Then
                ' If the service returns Nothing, the AndAlso chain below stops at its first test
                ' and the item stays disabled.
                mParticipant = Instance.ParticipantServicesAgent.GetParticipant(StateWICId)
            End If
            Me.miGenerateNoticetoPBFMom.Enabled = Not mParticipant Is Nothing AndAlso _
                                                    mParticipant.Member.WicStatusCode = Enums.WicStatusCode.BreastFeeding AndAlso _
                                                    mParticipant.GetMaximumBreastfeedingAmountOfAllInfants = "5"
        End If
    End Sub

    ''' <summary>
    ''' Recomputes menu state after an incomplete certification is removed. At most one of the two
    ''' risk-factor items is enabled. That happens when the certification is valid and the
    ''' mid-certification assessment is absent or valid, and the VOC variant is chosen when the
    ''' certification has a VOC document. Exceptions are rethrown to the caller.
    ''' </summary>
    Private Sub SetMenuItemsAfterRemoveIncompleteCertification()
        Try

            If Not mParticipant.Certification Is Nothing Then
                If mParticipant.Certification.IsValid AndAlso
                    (mParticipant.MidCertificationAssessment Is Nothing OrElse
                     mParticipant.MidCertificationAssessment.IsValid) Then

                    If Participant.Certification.HasVocDocument Then
                        Me.miAssignVOCRiskFactors.Enabled = True
                        Me.miAssignRiskFactors.Enabled = False
                    Else
                        Me.miAssignRiskFactors.Enabled = True
                        Me.miAssignVOCRiskFactors.Enabled = False
                    End If
                Else
                    Me.miAssignRiskFactors.Enabled = False
                    Me.miAssignVOCRiskFactors.Enabled = False
                End If
            Else
                Me.miAssignRiskFactors.Enabled = False
                Me.miAssignVOCRiskFactors.Enabled = False
            End If

            ' This only enables; with an invalid certification these two items keep whatever state
            ' they already had.
            If IsValidCertification() Then
                Me.miReviewCpaDeterminedFollowupInformation.Enabled = True
                miManuallyTerminateParticipant.Enabled = True
            End If

            If Not mParticipant.Certification Is Nothing Then
                ' Reinstatement needs a recorded termination date and an end date of today or
                ' later. For example, a terminated certification ending tomorrow enables it, and
                ' one that ended yesterday disables it. Without a certification the item is left
                ' unchanged.
                If Not DateTime.Compare(mParticipant.Certification.TerminationDate, DateTime.MinValue) = 0 And DateTime.Compare(mParticipant.Certification.EndDate, DateTime.Today) >= 0 Then
                    Me.miReinstateTerminatedParticipant.Enabled = True
                Else
                    Me.miReinstateTerminatedParticipant.Enabled = False
                End If
            End If


            'Set VOC state
            Dim vocCertification As New Certification
            If IsValidCertification() Then
                ' The VOC count is read fresh from the service. For example, with an allowed count
                ' of 2, a count of 1 enables the item and a count of 2 disables it.
                vocCertification = Instance.ParticipantServicesAgent.GetCertification(Participant.Certification.CertificationId)
                If vocCertification.VOCCount < BusinessRules.GetVOCAllowedCount Then
                    Me.miProduceVocDocument.Enabled = True
                Else
                    Me.miProduceVocDocument.Enabled = False
                End If
            Else
                If Not Participant.Certification Is Nothing Then
                    ' In this branch vocCertification is the locally created instance, not one
                    ' fetched from the service.
                    If vocCertification.VOCCount >= 1 And vocCertification.VOCCount < BusinessRules.GetVOCAllowedCount Then
                        Me.miProduceVocDocument.Enabled = True
                    Else
                        Me.miProduceVocDocument.Enabled = False
                    End If
                Else
                    Me.miProduceVocDocument.Enabled = False
                End If
            End If

            ' The menu item and toolbar button always match: enabled with a valid certification,
            ' and disabled otherwise whatever HasPreviousCertification returns.
            If IsValidCertification() Then
                Me.miIssueChecks.Enabled = True
                Me.tbbIssueChecks.Enabled = True
            Else
                If (HasPreviousCertification()) Then
                    Me.miIssueChecks.Enabled = False
                    Me.tbbIssueChecks.Enabled = False
                Else
                    Me.miIssueChecks.Enabled = False
                    Me.tbbIssueChecks.Enabled = False
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Opens the notes dialog when the staff member has write access to any one of three features.
    ''' Otherwise message 5001 is shown with its #MSG# placeholder replaced by text 5032. The dialog
    ''' gets the participant and the current application area code, runs modally with this form as
    ''' owner, and is disposed afterwards.
    ''' </summary>
    Public Sub ManageNotes()
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.MessagesNotesView) _
                Or ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.ParticipantHighRiskCaptureMaintenance) _
                Or ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.MessagesNotesEdit) Then
                Dim notesDialog As frmNotes = New frmNotes
                With notesDialog
                    .Participant = mParticipant
                    .CurrentApplicationAreaCode = mCurrentApplicationAreaCode
                    .ShowDialog(Me)
                    .Dispose()
                End With
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5032D)), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' The form is disposed, and the participant list brought forward, only when SaveChanges
    ''' returns True. If it returns False the folder stays open. The cursor is restored in Finally
    ''' even when an exception is rethrown.
    ''' </summary>
    Public Sub Close()


        Me.Cursor = Cursors.WaitCursor

        Try
            If SaveChanges(False, True, False) Then
                Me.Dispose()
                Search()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ' Bring to front the participant list because participant list is no longer parent window
    Public Sub Search()

        ' Finds ParticipantList processes and takes the handle of the first one with a non-empty
        ' main window title. It then refreshes the list, restores that window from a minimized
        ' state and brings it to the foreground. When no such process exists, nothing happens,
        ' including no refresh. If none of the processes has a title, hwnd stays 0.
        Try
            Dim ps() As Process
            Dim ret As Long
            Dim hwnd As Long
            Dim prcss As Process
            ps = WIC.Common.Utilities.GetProcessesByName("ParticipantList")
            If ps.Length > 0 Then
                For Each prcss In ps
                    If prcss.MainWindowTitle.Trim.Length > 0 Then
                        ' Only the first titled window is used; the loop exits as soon as one is
                        ' found.
                        hwnd = prcss.MainWindowHandle.ToInt32
                        Exit For
                    End If
                Next
                RefreshParticipantList("")
                ret = OpenIcon(hwnd)
                ret = SetForegroundWindow(hwnd)
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Unsaved changes must be saved successfully before the permission check. Write access to
    ''' waiting list tracking opens the dialog; without it, message 5001 is shown with its #MSG#
    ''' placeholder replaced by text 5013.
    ''' </summary>
    Public Sub ManageWaitingList()
        Try
            If SaveChanges(False, False, False) Then
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.WaitingListTracking) Then
                    InvokeWaitingListDialog()
                Else
                    MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5013D)), MsgBoxStyle.Exclamation, MessageBoxCaption)
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub ViewSystemOutputs()
    End Sub

    ''' <summary>
    ''' The dialog is created before Try so that Finally disposes it on every path, including when
    ''' SaveChanges returns False or the permission is missing. Opening it requires Status access to
    ''' schedule maintenance.
    ''' </summary>
    Public Sub ScheduleAppointment()
        Dim scheduleAppointments As New frmAppointmentsToSchedule
        Try
            If SaveChanges(False, False, False) Then
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Status, FeatureTypeEnum.ScheduleMaintenance) Then
                    scheduleAppointments.HouseHoldId = mParticipant.Household.HouseholdId
                    scheduleAppointments.StateWicId = mParticipant.Member.StateWicId
                    scheduleAppointments.ShowDialog()
                    ' Only the appointments tab is rebound, and only when it is the selected tab
                    ' when the dialog closes.
                    If utcParticipantFolder.SelectedTab Is upcAppointments Then
                        'Rebind appointment grid on tab  control 
                        CtlAppointments.BindAppointmentGrid()
                    End If
                Else
                    MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5017D)), MsgBoxStyle.Exclamation, MessageBoxCaption)
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            scheduleAppointments.Dispose()
        End Try
    End Sub

    Public Sub IssueChecks()
        Try
            Dim currentPrinter As String
            currentPrinter = WIC.LocalCache.BusinessRules.ChequePrinterNameTray
            ' Nothing runs unless the save succeeds. With mServiceSite set to Nothing, both
            ' permission tests fail and the no-permission message 5033 is shown.
            If SaveChanges(False, False, False) Then
                'Sites without EBT issue WIC checks only; EBT sites need the manual processing permission
                If (Not mServiceSite Is Nothing AndAlso Not mServiceSite.CanIssueEbt AndAlso
                        ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Execute, FeatureTypeEnum.ProvideFoodInstruments)) OrElse
                    (Not mServiceSite Is Nothing AndAlso mServiceSite.CanIssueEbt AndAlso
                        ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Execute, FeatureTypeEnum.EbtManualProcessingCheckIssuance)) Then

                    ' A previously pending EBT household is resolved through the service, and no
                    ' issuance dialog is opened. ProcedureError shows the no-account message and
                    ' enables the EBT household demo item. Any other result locks or unlocks the
                    ' folder, depending on whether the household is still pending.
                    If mHadPreviousEBTPending Then

                        'Need to issue instruments for pending EDA
                        If Instance.ParticipantServicesAgent.ResolveEBTPendting(mParticipant.Member.HouseholdId, mClinicID, mAgencyID) = Utilities.EBTIssuanceReturnCode.ProcedureError Then
                            MsgBox("No account/EDA found on system for Household ID.", MsgBoxStyle.Exclamation, Me.Text)
                            miEBTHHDemo.Enabled = True
                        Else
                            'The EDA was resolved and we can proceed with the household
                            LockParticipantFolder(Instance.FoodInstrumentServiceAgent.EBTIssuanceIsHouseholdPendingByStateWICID(mParticipant.Member.StateWicId))
                        End If
                    Else

                        Dim bLockedByOtherUser As Boolean
                        Dim dsHhLockAndCheckIsssuance As DataSet
                        Dim status As WIC.Participant.HouseholdLockEnum
                        Dim nRow As Integer
                        Dim msgResult As MsgBoxResult
                        Dim sLockedBy As String
                        Dim sSwicId As String
                        Dim sMachineId As String

                        ' The loop repeats while this flag is False. Each pass asks the service
                        ' for lock rows, passing the household, the member, the staff identity
                        ' name and the machine name.
                        bLockedByOtherUser = False

                        Do While Not bLockedByOtherUser

                            dsHhLockAndCheckIsssuance = Instance.ParticipantServicesAgent.CheckForHouseholdLock(mParticipant.Member.HouseholdId, mParticipant.Member.StateWicId, CType(ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name, System.Environment.MachineName)

                            ' No rows means unlocked. A null UnlockedDttm on the first row means
                            ' locked. Otherwise it is unlocked, unless any row has
                            ' BenefitsIssuedDttm. For example, two rows where the first is
                            ' unlocked and the second has a benefits-issued time give
                            ' ChecksIssued. Only the first row's UnlockedDttm is examined.
                            If dsHhLockAndCheckIsssuance.Tables(0).Rows.Count = 0 Then
                                status = HouseholdLockEnum.HhUnlocked
                            Else
                                If IsDBNull(dsHhLockAndCheckIsssuance.Tables(0).Rows(0).Item("UnlockedDttm")) Then
                                    ' This household is still locked
                                    status = HouseholdLockEnum.HhLocked
                                Else
                                    ' This household is unlocked, now check to determine if benefits issued to this household.
                                    status = HouseholdLockEnum.HhUnlocked
                                    For nRow = 0 To dsHhLockAndCheckIsssuance.Tables(0).Rows.Count() - 1
                                        If Not IsDBNull(dsHhLockAndCheckIsssuance.Tables(0).Rows(nRow).Item("BenefitsIssuedDttm")) Then
                                            status = HouseholdLockEnum.ChecksIssued
                                            Exit For
                                        End If
                                    Next
                                End If
                            End If

                            ' Unlocked and ChecksIssued end the loop. Locked names the lock holder
                            ' and the member and offers Retry or Cancel: Retry queries the lock
                            ' again, and Cancel leaves the method without opening the dialog.
                            Select Case status
                                Case HouseholdLockEnum.HhUnlocked
                                    bLockedByOtherUser = True
                                Case HouseholdLockEnum.HhLocked
                                    sLockedBy = dsHhLockAndCheckIsssuance.Tables(0).Rows(0).Item("LockedBy").ToString
                                    sSwicId = dsHhLockAndCheckIsssuance.Tables(0).Rows(0).Item("StateWicId").ToString
                                    sMachineId = dsHhLockAndCheckIsssuance.Tables(0).Rows(0).Item("MachineId").ToString
                                    msgResult = MsgBox("This household is temporarily locked because user ('" & sLockedBy & "') is " & vbCrLf & _
                                                       "in the process of issuing benefits to member '" & sSwicId & "'.", MsgBoxStyle.RetryCancel, MessageBoxCaption)
                                    If msgResult = MsgBoxResult.Cancel Then
                                        Exit Sub
                                    End If

                                    bLockedByOtherUser = False
                                ' The member is reloaded so the issuance dialog sees the benefits
                                ' already recorded by the other session.
                                Case HouseholdLockEnum.ChecksIssued
                                    ' benefits have been issued, reload the participant and continue
                                    mParticipant.Member = Instance.ParticipantServicesAgent.GetMember(mParticipant.Member.StateWicId)
                                    bLockedByOtherUser = True
                                Case Else
                                    MsgBox("An error occurred attempting to determine if the Household is locked." & vbCrLf & "Please close the Participant Folder and try again.", MsgBoxStyle.OkOnly, MessageBoxCaption)
                                    Exit Sub
                            End Select

                        Loop


                        ' If the dialog reports LoadOK as False, it is never shown and the
                        ' household is unlocked through the service instead.
                        Dim issueChecksDialog As New frmChecksIssuance(mServiceSite, mParticipant.Member.HouseholdId, mParticipant.Member.StateWicId)

                        If issueChecksDialog.LoadOK Then

                            ' IM-1965 - Starting
                            issueChecksDialog.GeneratedNotice4MomOfInfants4IssueBenefits = mGeneratedNotice4MomOfInfants4IssueBenefits
                            ' The notice flag is handed to the dialog and then cleared, so it
                            ' reaches only one issuance dialog.
                            mGeneratedNotice4MomOfInfants4IssueBenefits = False
                            ' IM-1965 - Ending

                            issueChecksDialog.ShowDialog()

                            'If check was issued then refresh the particpant from database and update controls and form
                            'SR-1435-Changing LDTU from 1/1/2001 to 1/1/1900 when we issue more than one checks in a session. 
                            'Validation for 1/1/1900
                            If Not issueChecksDialog.LastCheckLDTU = Nothing Then

                                ' Runs only when the last check date differs from the type's
                                ' default value. In that case both the working and original
                                ' members take the reloaded data, and the participant list is
                                ' refreshed.
                                mParticipant.Member = Instance.ParticipantServicesAgent.GetMember(mParticipant.Member.StateWicId)

                                'Copy the refreshed member for finalization
                                mOriginalParticipant.Member = CType(mParticipant.Member.Copy, Member)
                                RefreshParticipantList("")

                            End If

                        Else
                            'Upg 3.5 to 4.0 - Folder did not load, we have to set status to unlocked
                            Instance.ParticipantServicesAgent.UnlockHousehold(mParticipant.Member.HouseholdId, False)
                        End If

                        'The dialog could reload the participant, so listen
                        Me.Participant = Instance.ParticipantServicesAgent.GetParticipant(Me.Participant.Member.StateWicId)
                        'Persist the participant
                        mOriginalParticipant = CType(Me.Participant.Copy, Participant)

                        ' Reached after every dialog outcome, including a failed load. The
                        ' participant has just been reloaded and copied into mOriginalParticipant,
                        ' then EBT setup is marked incomplete and the controls are rebound.
                        mEbtSetupCompleted = False
                        ' reload the other to get updated member info/instruments
                        SetParticipantOnControls()
                    End If
                Else
                    MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5033D)), MsgBoxStyle.Exclamation, MessageBoxCaption)
                End If
            End If

            ' The Exit Sub paths, Cancel at the lock prompt and the lock-status error, leave the
            ' method before this line, so the form is not brought to front on those paths.
            Me.BringToFront()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


#End Region

End Class
