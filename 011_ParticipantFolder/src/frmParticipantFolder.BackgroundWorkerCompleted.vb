' Finishes opening the participant folder once its background worker completes. It first
' reconciles the member's external ID with the external system and common area, then applies or
' asks approval for external updates, then shows member, household and CPA alerts. After that it
' sets up the demographics control, menu enablement, layout and read-only toolbar state before
' making the form visible. Every early exit in the external-update stage disposes the form, so the
' folder never opens. The same partial class also holds the certification notice, EBT household
' demographics, card diagnostics and mid-certification assessment handlers, which all work on
' mParticipant and CtlDemographics.
Imports System.Net
Imports DRALENIA.BPDS.Windows.Forms
Imports System.ComponentModel
Imports WIC.CertGuidedScript
Imports WIC.Charting.UI
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.FoodInstruments
Imports WIC.Inventory
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Reporting
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Utilities
Imports WIC.Windows.FoodInstruments
Imports WIC.Windows.Inventory
Imports WIC.Windows.Participant
Imports WIC.Windows.Reporting

Partial Public Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Fields"

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Runs when the folder's background load ends and finishes the work in a fixed order: external
    ''' ID and duplicate reconciliation, automatic and approval updates, alerts, and then control
    ''' and menu setup. A step that closes the folder calls Me.Dispose and then Exit Sub, so none of
    ''' the later setup runs against a disposed form.
    ''' </summary>
    Sub LocalBackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles LocalBackgroundWorker.RunWorkerCompleted

        ' Any exception that escapes the inner handling, including the WebException rethrown from
        ' the external-update block, lands here. HandleException then gets it and the rest of the
        ' setup, including making the form visible, is skipped.
        Try
            'Used for the member alert pop up
            Dim allCpaAlerts As New Alerts
            ' Token inside resource message 5001 that is swapped for a second resource string to
            ' build the permission warnings below.
            Const msg As String = "#MSG#"

            Logger.Write("PF Worker - Start")
            ' Holds the household's language code for the external insert call. It stays empty
            ' when the participant has no household.
            Dim velvirexResult As String

            ' With no participant loaded, the reconciliation and alert stages are skipped and flow
            ' goes straight to the form setup.
            If Participant IsNot Nothing Then

                ' Inner handler: a WebException is rethrown to the outer handler, which stops
                ' loading. Any other exception is only shown in a message box, and loading
                ' continues with the alerts.
                Try
                    ' External reconciliation runs only in Normal application mode and only when
                    ' the external-updates business rule is on.
                    If (Utilities.ApplicationMode = Utilities.ApplicationModeType.Normal) AndAlso (BusinessRules.IsExternalUpdatesEnabled) Then

                        Dim sDUPResults As VelvirexDupData
                        ' A member whose external ID is blank after trimming gets one created, but
                        ' only if the external system is reachable. If it is not reachable, the ID
                        ' stays blank and the duplicate check below still runs with it.
                        If (Me.mParticipant.Member.ExternalID.Trim.Length = 0) AndAlso (Instance.ParticipantServicesAgent.IsExternalSystemAvailable) Then
                            Dim externalSystemState As String = BusinessRules.GetExternalSystemState()
                            ' Only these two exact casings take the insert path. Any other value,
                            ' including other casings, falls to the branch that closes the folder.
                            If externalSystemState = "MO" OrElse externalSystemState = "mo" Then
                                velvirexResult = String.Empty
                                If Participant.Household IsNot Nothing Then
                                    velvirexResult = Participant.Household.Language1Code
                                End If

                                With Participant.Member
                                    ' The insert call returns the new external ID, which is
                                    ' written straight onto the member. The With block supplies
                                    ' the member's name, SSN, gender, birth date and
                                    ' race/ethnicity, plus the household language code.
                                    Participant.Member.ExternalID = Instance.ParticipantServicesAgent.InsertNewParticipantAndReturnDCN(.LastName, .FirstName, .MiddleInitial, .SocialSecurityNumber, .GenderCode, .DateOfBirth.ToString, .RaceEthnicityCode, velvirexResult)
                                End With

                                ' The ID is saved against the StateWicId only when the insert
                                ' returned something. On an empty result the member keeps an empty
                                ' ID for the checks that follow.
                                If Not String.IsNullOrEmpty(Participant.Member.ExternalID) Then
                                    Instance.ParticipantServicesAgent.SaveExternalID(Participant.StateWicId, Participant.Member.ExternalID.Trim)
                                End If
                            Else
                                ' For any other external system state, the folder cannot open
                                ' without an external ID, so the user is told and the form is
                                ' disposed.
                                MsgBox("The External ID for this Participant has not been established, their record cannot be accessed without it.", MsgBoxStyle.OkOnly, "Real Time External Update")
                                Me.Dispose()
                                Exit Sub
                            End If
                        End If
                        ' The duplicate/unduplicate determination returns one of six results. Four
                        ' of them ask the user to confirm, and Cancel closes the folder.
                        sDUPResults = Instance.ParticipantServicesAgent.DetermineSDUP(Me.mParticipant.Member.ExternalID)
                        Select Case sDUPResults.SDUPresult
                            ' NewPDup: the current ID (HighDCN) is a duplicate of LowDCN. When the
                            ' save succeeds, the member switches to LowDCN, so the
                            ' automatic-update lookup below uses the surviving ID.
                            Case VelvirexDupData.DupUnDupResult.NewPDup
                                Dim msgAnswer As MsgBoxResult = MsgBox(CStr(("The External ID for this Participant will be changed to " & sDUPResults.LowDCN & vbCrLf & "because the old value, " & sDUPResults.HighDCN & ", was identified as a duplicate record.")), MsgBoxStyle.OkCancel, "Real Time External Update")
                                If (msgAnswer = MsgBoxResult.Cancel) Then
                                    Me.Dispose()
                                    Exit Sub
                                End If
                                sDUPResults.StateWicID = Me.mParticipant.Member.StateWicId
                                Dim foundDupResult As Boolean = Instance.ParticipantServicesAgent.SaveDupScenerio1(sDUPResults)
                                If (Not foundDupResult) Then
                                    MsgBox("The change failed to execute correctly.", MsgBoxStyle.OkOnly, "Real Time External Update")
                                Else
                                    Me.mParticipant.Member.ExternalID = sDUPResults.LowDCN
                                End If
                            ' PDupInCommonArea: the opened record itself is the duplicate. OK
                            ' saves the merge with the member's agency and clinic as the restore
                            ' target, Cancel saves nothing, and in both cases the folder is
                            ' closed.
                            Case VelvirexDupData.DupUnDupResult.PDupInCommonArea
                                Dim msgAnswer As MsgBoxResult = MsgBox(CStr(("The record you are attempting to open is a duplicate, this record will be closed." & vbCrLf & "You should locate the correct record by searching for # " & sDUPResults.LowDCN & " " & sDUPResults.LowName & ".")), MsgBoxStyle.OkCancel, "Real Time External Update")
                                If (msgAnswer = MsgBoxResult.Ok) Then
                                    sDUPResults.StateWicID = Me.mParticipant.Member.StateWicId
                                    sDUPResults.RestoreToAgencyID = Me.mParticipant.Member.AgencyId
                                    sDUPResults.RestoreToServiceSiteID = Me.mParticipant.Member.ClinicId
                                    Dim foundDupResult As Boolean = Instance.ParticipantServicesAgent.SaveDupScenerio2(sDUPResults)
                                    If (Not foundDupResult) Then
                                        MsgBox("The change failed to execute correctly.", MsgBoxStyle.OkOnly, "Real Time External Update")
                                    Else
                                        Me.mParticipant.Member.ExternalID = sDUPResults.LowDCN
                                    End If
                                End If
                                Me.Dispose()
                                Exit Sub
                            ' NewPUnDup: HighDCN is restored to RestoreToClinic. The member's
                            ' external ID is not changed here, even when the save succeeds.
                            Case VelvirexDupData.DupUnDupResult.NewPUnDup
                                Dim msgAnswer As MsgBoxResult = MsgBox(CStr(("External ID, " & sDUPResults.HighDCN & ", will be fully restored to the " & sDUPResults.RestoreToClinic & ".")), MsgBoxStyle.OkCancel, "Real Time External Update")
                                If (msgAnswer = MsgBoxResult.Cancel) Then
                                    Me.Dispose()
                                    Exit Sub
                                End If
                                Dim foundDupResult As Boolean = Instance.ParticipantServicesAgent.SaveUnDupScenerio1(sDUPResults)
                                If (Not foundDupResult) Then
                                    MsgBox("The change failed to execute correctly.", MsgBoxStyle.OkOnly, "Real Time External Update")
                                End If
                            ' PUnDupInCommonArea follows the same confirm-then-save pattern as the
                            ' case above, through the second unduplicate save.
                            Case VelvirexDupData.DupUnDupResult.PUnDupInCommonArea
                                Dim msgAnswer As MsgBoxResult = MsgBox(CStr(("External ID, " & sDUPResults.HighDCN & ", will be returned to the " & sDUPResults.RestoreToClinic & ".")), MsgBoxStyle.OkCancel, "Real Time External Update")
                                If (msgAnswer = MsgBoxResult.Cancel) Then
                                    Me.Dispose()
                                    Exit Sub
                                End If
                                Dim foundDupResult As Boolean = Instance.ParticipantServicesAgent.SaveUnDupScenerio2(sDUPResults)
                                If (Not foundDupResult) Then
                                    MsgBox("The change failed to execute correctly.", MsgBoxStyle.OkOnly, "Real Time External Update")
                                End If
                            ' NotAvailable only informs the user and loading continues. NoChange
                            ' does nothing.
                            Case VelvirexDupData.DupUnDupResult.NotAvailable
                                MsgBox("The Common Area was unavailable for the SDUP determination.", MsgBoxStyle.OkOnly, "Real Time External Update")
                            Case VelvirexDupData.DupUnDupResult.NoChange
                        End Select
                        'Velvirex Automatic Updates Logic
                        Dim xx As VelvirexUpdateData = Instance.ParticipantServicesAgent.GetAutomaticExternalUpdateData(Me.mParticipant.Member.ExternalID)
                        ' When the common area has no record, both the automatic and the approval
                        ' updates are skipped.
                        If (xx.RecordNotFoundInCommonArea) Then
                            MsgBox("No record was found in the common area, so the automatic update process will be skipped.", MsgBoxStyle.OkOnly, "Real Time External Update")
                        Else
                            Dim TopMessageResult As Boolean
                            Dim BottomMessageResult As Boolean

                            ' All automatic updates are shown as one description. Cancel closes
                            ' the folder; OK saves them and, on success, copies the new values
                            ' onto the in-memory member so it matches what was saved.
                            If xx.AreThereAutomaticUpdates Then
                                ' MsgBox returns a MsgBoxResult that is converted to DialogResult
                                ' here. The Cancel comparison works because both enums give Cancel
                                ' the value 2.
                                Dim msgAnswer As DialogResult = MsgBox(xx.DescriptionForAutomaticUpdates, MsgBoxStyle.OkCancel, "Real Time External Update")
                                If (msgAnswer = DialogResult.Cancel) Then
                                    Me.Dispose()
                                    Exit Sub
                                End If

                                TopMessageResult = Instance.ParticipantServicesAgent.SaveAutomaticExternalUpdates(xx)
                                If (Not TopMessageResult) Then
                                    MsgBox("The update failed to execute correctly.", MsgBoxStyle.OkOnly, "Real Time External Update")
                                Else
                                    xx.ChangeMemberInternalValues(Me.mParticipant.Member)
                                End If
                            End If

                            ' Approval updates go through the discrepancy dialog. Cancel closes
                            ' the folder, No rejects the updates, and any other result approves
                            ' and saves them.
                            If xx.AreThereApprovalUpdates Then
                                Dim DiscrepancyForm As New WIC.Windows.Participant.frmExternalUpdateDiscrepancy(xx)
                                Dim DiscrepancyFormResult As DialogResult = DiscrepancyForm.ShowDialog
                                ' The dialog is disposed right after its result is read, so it is
                                ' not held while the save calls run.
                                DiscrepancyForm.Dispose()
                                If (DiscrepancyFormResult = DialogResult.Cancel) Then
                                    Me.Dispose()
                                    Exit Sub
                                ElseIf (DiscrepancyFormResult = DialogResult.No) Then
                                    BottomMessageResult = Instance.ParticipantServicesAgent.RejectExternalUpdates(xx)
                                    If (Not BottomMessageResult) Then
                                        MsgBox("The update failed to execute correctly.", MsgBoxStyle.OkOnly, "Real Time External Update")
                                    End If

                                    ' RejectedBefore is read after the rejection has been
                                    ' recorded. A second rejection blocks the record from opening,
                                    ' even when the reject call itself failed.
                                    If xx.RejectedBefore Then
                                        MsgBox("This is the second time the update was rejected. The discrepancy must be addressed before the record can be opened. Call the WIC help desk for assistence.", MsgBoxStyle.OkOnly, "Real Time External Update")
                                        Me.Dispose()
                                        Exit Sub
                                    End If
                                Else
                                    BottomMessageResult = Instance.ParticipantServicesAgent.SaveApprovalExternalUpdates(xx)
                                    If (Not BottomMessageResult) Then
                                        MsgBox("The update failed to execute correctly.", MsgBoxStyle.OkOnly, "Real Time External Update")
                                    Else
                                        xx.ChangeMemberInternalValues(Me.mParticipant.Member)
                                    End If
                                End If
                            End If
                        End If
                    End If

                Catch ex As WebException
                    ' Rethrown so that network failures stop the load through the outer handler
                    ' instead of being reported and ignored like other errors.
                    Throw
                Catch ex As Exception
                    ' The full exception text, stack included, is shown, and loading then goes on
                    ' to the alerts.
                    MsgBox("An error occurred during the communication with the Common Area: " + ex.ToString, MsgBoxStyle.OkOnly, "Real Time External Update")
                End Try

                'Get the household level alerts
                Dim householdAlerts As New AlertListItems
                ' Household-level alerts are fetched by household ID whether or not the member has
                ' alerts of its own.
                householdAlerts = Instance.ParticipantServicesAgent.GetHouseholdAlerts(Me.mParticipant.Household.HouseholdId, False)
                ' Each check becomes 0 or 1 so that the bitwise Or below is nonzero when either
                ' list has items. For example, member 0 and household 1 gives 1, which is treated
                ' as True.
                Dim hasMemberAlerts As Integer = If(CBool(Me.Participant.AlertListItems IsNot Nothing AndAlso Me.Participant.AlertListItems.Count > 0), 1, 0)
                Dim hasHouseholdAlerts As Integer = If(CBool(householdAlerts IsNot Nothing AndAlso householdAlerts.Count > 0), 1, 0)
                If (hasMemberAlerts Or hasHouseholdAlerts) Then
                    ' now get the alerts structure in Participant as well
                    ' Here check authorization for Vendor Staff and Read only users
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.VendorViewFarmersMarketSummary) Then
                        ' The cache lookup below is keyed by StateWicId and returns a value used
                        ' as a window handle for another folder.
                        Dim CacheRef As New MemoryMappedCache.Cache("SpiritCache")
                        Dim OpenHHMember As Boolean = True
                        Dim HHid As String = Me.mParticipant.Household.HouseholdId
                        Dim hhMembers As Members = Instance.ParticipantServicesAgent.GetHouseholdMembers(Me.mParticipant.Household.HouseholdId)
                        ' For a household with more than one member, the loop looks for another
                        ' member of the same household whose handle is cached. If OpenIcon
                        ' succeeds on that window, it is brought to the foreground, OpenHHMember
                        ' becomes False, and the search stops at that first window.
                        If hhMembers.Count > 1 Then
                            For Each hhMember As Member In hhMembers
                                If hhMember.StateWicId <> StateWICId AndAlso hhMember.HouseholdId = HHid Then
                                    Dim hwnd As Object
                                    hwnd = CacheRef.Contents(hhMember.StateWicId)
                                    If Not hwnd Is Nothing Then
                                        Dim hw As Long = hwnd.ToInt32()
                                        If OpenIcon(hw) <> 0 Then
                                            OpenHHMember = False 'Why bother loading the form
                                            Dim PariticipantFolderFormStart As Long = SetForegroundWindow(hw)
                                            Exit For
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        Dim NonHHAlerts As New AlertListItems

                        ' If the member has alerts, the list shown is the member's own list, minus
                        ' the household alerts when another household member's window was raised.
                        ' Only when the member has none are the fetched household alerts shown
                        ' instead. Both sources are copied, so the dialog does not edit the
                        ' originals.
                        If Participant.AlertListItems IsNot Nothing AndAlso Participant.AlertListItems.Count > 0 Then
                            If Not OpenHHMember Then
                                For Each anAlert As AlertListItem In Participant.AlertListItems
                                    If Not anAlert.IsHousehold Then
                                        NonHHAlerts.Add(anAlert)
                                    End If
                                Next
                            Else
                                NonHHAlerts = Participant.AlertListItems.Copy
                            End If
                        ElseIf householdAlerts IsNot Nothing AndAlso householdAlerts.Count > 0 Then
                            NonHHAlerts = householdAlerts.Copy
                        End If
                        ' The same list goes into both alert properties. The dialog appears only
                        ' when the chosen list has items.
                        If NonHHAlerts.Count > 0 Then
                            Dim memberAlertForm As New frmMemberAlerts
                            With memberAlertForm
                                .AlertListItems = NonHHAlerts
                                .TempAlertListItems = NonHHAlerts
                                .ShowDialog()
                                .Dispose()
                            End With
                        End If
                    Else
                        ' Without the read permission, an exclamation message is built from
                        ' resource 5001 with the token replaced by resource 5048.
                        Dim resource As New WIC.Common.ResourceManager
                        MsgBox(resource.GetString(5001).Replace(msg, resource.GetString(5048)), MsgBoxStyle.Exclamation, MessageBoxCaption)
                    End If
                End If

                'TC-105
                'If CPA review 
                ' for frmMemberAlerts to get all the BPDS alerts
                If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.CalculatePA)) Then
                    'This is CPA review and BPDS
                    Dim cpaReview As New WIC.Windows.Participant.CpaReview(Me.Participant)
                    'Get both CPA and BPDS
                    allCpaAlerts = cpaReview.GetAllAlerts(Me.IfAnotherHouseholdMemberIsOpen)
                    ' The CPA review dialog opens only when GetAllAlerts returns a non-empty list,
                    ' and it uses this form's icon.
                    If allCpaAlerts IsNot Nothing Then
                        If allCpaAlerts.Count > 0 Then
                            Dim frmCpaReview As New WIC.Windows.Participant.frmCpaReview
                            With frmCpaReview
                                .Text = "CPA Review"
                                .Icon = Me.Icon
                                .Alerts = allCpaAlerts
                                .ShowDialog()
                                .Dispose()
                            End With
                        End If
                    End If
                Else
                    ' Without the CalculatePA read permission, this warning (resource 5049)
                    ' appears on every open where a participant is loaded, whether or not there
                    ' would have been alerts.
                    Dim resource As New WIC.Common.ResourceManager
                    MsgBox(resource.GetString(5001).Replace(msg, resource.GetString(5049)), MsgBoxStyle.Exclamation, MessageBoxCaption)
                End If
            End If

            ' Everything from here on runs whether or not a participant was loaded, as long as no
            ' exception reached the outer handler.
            SetFormHeader()

            ' Initialize the Demographics control
            CtlDemographics.Participant = mParticipant
            ' The control is set up while hidden and made visible only after its enabled state has
            ' been settled below.
            CtlDemographics.Visible = False
            CtlDemographics.IsViewOnly = True
            CtlDemographics.Initialize()
            InitializeInterface(True)

            ' Even thuogh the controls are set to read only in the constructor of
            ' ctlDemographics, we must enable them so they originally appear dark
            If IsCertificationCompleted() AndAlso Utilities.ApplicationMode <> Utilities.ApplicationModeType.ReadOnlyClinic AndAlso Utilities.ApplicationMode <> Utilities.ApplicationModeType.ReadOnly Then
                ' Controls are enabled only when certification is complete and the application is
                ' in neither read-only mode. EnableControls(True) is called only when the control
                ' is currently disabled, and the flag is then set either way.
                If Not CtlDemographics.IsEnabled Then
                    CtlDemographics.EnableControls(True)
                End If
                CtlDemographics.IsEnabled = True
            Else
                ' Both branches disable in the same way: controls that are currently enabled are
                ' switched off and the flag is cleared. Controls that are already disabled are
                ' left alone.
                If Utilities.ApplicationMode = Utilities.ApplicationModeType.ReadOnlyClinic OrElse Utilities.ApplicationMode = Utilities.ApplicationModeType.ReadOnly Then
                    If CtlDemographics.IsEnabled Then
                        CtlDemographics.EnableControls(False)
                        CtlDemographics.IsEnabled = False
                    End If
                Else
                    If CtlDemographics.IsEnabled Then
                        CtlDemographics.EnableControls(False)
                        CtlDemographics.IsEnabled = False
                    End If
                End If
            End If

            'TC-196
            'Always show the form first then invoke the certification.
            'The certification prompt WILL show to top of the Participant Folder Form.
            CtlDemographics.Visible = True

            ' The VOC certification menu is disabled while a certification is pending (ID above
            ' zero) or a valid certification exists, and enabled otherwise.
            If Me.Participant.Member.PendingCertificationId > 0 OrElse (Participant.Certification IsNot Nothing AndAlso Participant.Certification.IsValid) Then
                Me.miVocCertification.Enabled = False
            Else
                Me.miVocCertification.Enabled = True
            End If

            'This was MOVED HERE from FrameworkManager
            'TC-196 -- The participant folder appears AFTER the framework manager
            If mInvokeCGS Then
                ' set the window state to normal and make sure it is in the foreground
                'TC-196
                Me.WindowState = FormWindowState.Normal
                ' When mInvokeCGS is set, the form is restored and raised before the guided
                ' certification is started.
                Me.BringToFront()
                Me.Certify()
            End If

            'Disable the Certification menu for participant with open cert. IsValid() = false when cert end date=cert start date
            If (mParticipant.Certification IsNot Nothing AndAlso mParticipant.Certification.IsValid AndAlso mParticipant.Certification.StartDate.Equals(DateTime.Today)) Then
                ' A valid certification that started today also disables both certification entry
                ' points, the menu item and the toolbar button.
                Me.miCertification.Enabled = False 'RR-262
                Me.tbbCertification.Enabled = False
            End If

            ' The infant rule can disable the same two entry points independently of the same-day
            ' check above.
            If Not AllowInfantRecerts() Then    'RR-286
                Me.miCertification.Enabled = False
                Me.tbbCertification.Enabled = False
            End If

            SetMidCertAssessmentMenuItems()

            ' Marks loading as finished just before the suspended layouts are resumed.
            mIsFormLoading = False

            ' Resume layout of the UltraTabs and control
            utcParticipantFolder.ResumeLayout(False)
            ' ResumeLayout(False) resumes layout without forcing an immediate layout pass. The
            ' form's own resume comes after its child controls.
            CtlDemographics.ResumeLayout(False)
            ' Resume layout of forms
            Me.ResumeLayout(False)
            utcParticipantFolder.Show()
            Me.Visible = True
            ' Opacity is set to 1 alongside Visible, so the form is shown fully opaque.
            Me.Opacity = 1

            ' With local MIMETO servers in read-only mode, the clinic menus and the toolbar are
            ' disabled and the mode becomes ReadOnlyClinic. Otherwise the toolbar call gets True.
            If BusinessRules.TheStateUsesLocalMIMETOServers Then
                If Utilities.IsReadOnlyMode Then
                    'Support temp MIMETO
                    DisableClinicMenuOptions()
                    DisableSystemToolBarForMIMETO(False)
                    ' Changing the mode here affects every later check of ApplicationMode,
                    ' including the read-only check just below.
                    Utilities.ApplicationMode = Utilities.ApplicationModeType.ReadOnlyClinic
                Else
                    DisableSystemToolBarForMIMETO(True)
                End If
            End If

            'TC-834
            If Utilities.IsReadOnlyAppMode Then
                'Support temp MIMETO
                DisableClinicMenuOptions()
                ' This is the same read-only handling, applied even without local MIMETO servers.
                ' When both conditions hold, it runs twice.
                DisableSystemToolBarForMIMETO(False)
                ' The mode is set to ReadOnlyClinic after the menus and toolbar have been
                ' restricted.
                Utilities.ApplicationMode = Utilities.ApplicationModeType.ReadOnlyClinic
            End If

            'TC-196
            Me.BringToFront()
            ' The cursor is reset only on the success path. When an exception reaches the outer
            ' handler, this line is skipped.
            Cursor = Cursors.Default
            Logger.Write("PF Worker - Done")
        Catch exp As Exception
            HandleException(exp, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Returns False only for an infant with a valid certification that did not start today, when
    ''' today is before the first birthday and the business rule forbids infant recertification
    ''' before it. For example, an infant born eight months ago has a first birthday four months
    ''' ahead, so the result is False unless the rule allows it. Any missing member or certification
    ''' gives True.
    ''' </summary>
    Private Function AllowInfantRecerts() As Boolean     'TA 261
        Dim retVal As Boolean = True

        If Me.mParticipant.Member IsNot Nothing _
                AndAlso Me.mParticipant.Member.WicStatusCode = WicStatusCode.Infant _
                AndAlso Me.mParticipant.Certification IsNot Nothing _
                AndAlso Me.mParticipant.Certification.IsValid Then

            ' A certification that started today skips the birthday check and returns True. The
            ' same-day case is blocked by the caller's separate check.
            If Me.mParticipant.Certification.StartDate <> Date.Today Then
                Dim firstBirthday As Date = Me.mParticipant.Member.DateOfBirth.AddYears(1)
                If Date.Today < firstBirthday AndAlso Not BusinessRules.InfantReCertBefore1stBirthday() Then
                    retVal = False
                End If
            End If     'Do not allow a recert when the cert date = today
        End If

        Return retVal
    End Function

    ''' <summary>
    ''' Handle the local print certification notice
    ''' </summary>
    Private Sub miPrintCertificationNotice_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miPrintCertificationNotice.Click
        ' set the wait cursor
        Cursor = Cursors.WaitCursor

        ' The message is built by finding the text of query inside resource 10047 and replacing it
        ' with query2. If the resource does not contain that text, the message is shown unchanged.
        Const query As String = "A certification attempt must exist on the system to produce a Participant Summary for the household member"
        Const query2 As String = "The participant must be in a valid certification on the system to print a Certification Notice"
        ' The notice is printed only when the certification is both valid and eligible. In either
        ' case the wait cursor is cleared before anything is shown to the user.
        If IsValidCertification() AndAlso IsEligibleCertification() Then
            Try
                PrintCertificationNotice()
            Catch exp As Exception
                HandleException(exp, MessageBoxCaption)
            Finally
                ' set the wait cursor
                Cursor = Cursors.Default
            End Try
        Else
            ' The cursor is reset before the modal message so the wait cursor is not left showing
            ' behind it.
            Cursor = Cursors.Default
            MsgBox(mResourceManager.GetString(10047).Replace(query, query2), MsgBoxStyle.Exclamation, MessageBoxCaption)
        End If
    End Sub

    ''' <summary>
    ''' Opens the EBT household demographics path after an EBT permission check. It either saves
    ''' pending folder changes or only verifies the demographics, with a flag telling the control
    ''' which menu started the call.
    ''' </summary>
    Private Sub miEBTHHDemo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miEBTHHDemo.Click
        Dim saveCancelled As Boolean
        ' set the wait cursor
        Cursor = Cursors.WaitCursor
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.SelectAccess, FeatureTypeEnum.EBTDebitCardFeature) Then

                ' When there is no account yet, one is created for this machine name and seeded
                ' with the member's and household's contact details, using action code None. CChar
                ' takes the first character of the language preference code.
                If CtlDemographics.EbtHouseholdAccount Is Nothing Then
                    CtlDemographics.EbtHouseholdAccount = New EBTHouseholdAccount(New dsEBTHouseholdAccount, Environment.MachineName)
                    CtlDemographics.EbtHouseholdAccount.AddDemographicInfo(Me.mParticipant.Member.HouseholdId, Utilities.EBTHouseholdAccountActionCode.None, Me.mParticipant.Household.Telephone1, Me.mParticipant.Member.FirstName, Me.mParticipant.Member.MiddleInitial, Me.mParticipant.Member.LastName, Me.mParticipant.Household.MailAddress, "", Me.mParticipant.Household.MailCity, Me.mParticipant.Household.MailState, Me.mParticipant.Household.MailZip, Me.mParticipant.Member.DateOfBirth, Me.mParticipant.Member.ClinicId, CChar(Me.mParticipant.Household.LanguagePreferenceCode))
                End If
                ' This flag marks the Save or Verify call as coming from this menu. It is reset
                ' after the call, and also when an exception occurs.
                CtlDemographics.MiEBTHHDemoClicked = True
                'TC-469
                If ParticipantChanged(False) = True Then
                    ' Pending participant changes go through the full save; otherwise only the
                    ' demographics are verified.
                    SaveChanges(False, False, saveCancelled)
                Else
                    CtlDemographics.Verify()
                End If

                ' The flag is cleared on the normal path here and on the exception path in the
                ' catch block, so a later save is not treated as coming from this menu.
                CtlDemographics.MiEBTHHDemoClicked = False
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5033)), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch exp As Exception
            CtlDemographics.MiEBTHHDemoClicked = False
            HandleException(exp, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens card diagnostics as a dialog owned by this form, only for staff with select access to
    ''' the EBT feature. The dialog works on the folder's participant.
    ''' </summary>
    Private Sub miCardDiagnostics_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miCardDiagnostics.Click
        ' set the wait cursor
        Cursor = Cursors.WaitCursor
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.SelectAccess, FeatureTypeEnum.EBTDebitCardFeature) Then
                Dim cardDiagnosticsform As New frmCardDiagnostics
                With cardDiagnosticsform
                    .Participant = Me.mParticipant
                    .ShowDialog(Me)
                    .Dispose()
                End With
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5033)), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch exp As Exception
            HandleException(exp, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Starts Mid-certification Assessment
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub StartMidCertificationAssessment()

        ' Any exception is rethrown to the caller rather than handled here.
        Try

            ' Pending changes are saved first. If the save returns False, nothing else in the
            ' method runs and no message is shown.
            If SaveChanges(False, False, False) Then
                ' Starting the assessment needs Add permission on the mid-certification feature.
                If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.MidCertificationAssessment) Then
                    MsgBox("You do not have sufficient permission to start Mid-certification Assessment.  Please contact your supervisor.", MsgBoxStyle.Exclamation, MessageBoxCaption)
                    Return
                End If

                Dim isEligible As Boolean = True
                ' A missing assessment record, or one whose ID is 0, makes the participant
                ' ineligible.
                If mParticipant.MidCertificationAssessment Is Nothing Then
                    isEligible = False
                ElseIf mParticipant.MidCertificationAssessment.MidCertificationId = 0 Then
                    isEligible = False
                End If


                If Not isEligible Then
                    MsgBox("A Mid-certification Assessment cannot be started because Mid-certification Assessment record was not found.", MsgBoxStyle.Exclamation, MessageBoxCaption)
                    Return
                End If

                ' An assessment may start only within 60 days of its due date. For example, a due
                ' date 75 days away gives 75 > 60 and is refused, a due date exactly 60 days away
                ' is allowed, and an overdue date gives a negative difference and is allowed.
                Dim Day As Int32 = 60

                If mParticipant.MidCertificationAssessment IsNot Nothing Then
                    If mParticipant.MidCertificationAssessment.MidCertificationId <> 0 Then
                        Dim DifferenceNumberOfDaysBetweenDueDateAndToday As Long = DateDiff(DateInterval.Day, System.DateTime.Today, mParticipant.MidCertificationAssessment.DueDate)
                        If DifferenceNumberOfDaysBetweenDueDateAndToday > Day Then
                            MsgBox("A Mid-certification Assessment cannot be started for the participant until " & Day.ToString & " days before the Mid-certification Assessment due date.", MsgBoxStyle.Information, MessageBoxCaption)
                            Return
                        End If
                    End If

                End If
                ' If the start date exists, then we are viewing a completion of a
                ' scheduled Mid-certification Assessment
                If mParticipant.MidCertificationAssessment IsNot Nothing Then
                    ' A StartDate equal to the default Date means a new assessment, so the user
                    ' must confirm. An existing start date opens straight into completing it.
                    If mParticipant.MidCertificationAssessment.StartDate = Nothing Then
                        If MsgBox("Do you want to start a Mid-certification Assessment?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, MessageBoxCaption) <> MsgBoxResult.Yes Then
                            Return
                        End If
                    End If
                End If

                ' Create and show the guided script form
                Dim frmMidCertAssessmnt As New frmMidCertificationAssessmentGuidedScript
                With frmMidCertAssessmnt
                    ' The script receives the participant, the service site and the
                    ' incomplete-cert setting, and it runs modally.
                    .Participant = mParticipant
                    .ServiceSite = mServiceSite
                    .RemoveIncompleteCert = Me.RemovedIncompleteCert
                    .ShowDialog()
                    ' The script's participant replaces the folder's participant. A copy of it
                    ' also becomes mOriginalParticipant, so the folder's baseline matches what the
                    ' script returned.
                    mParticipant = .Participant
                    mOriginalParticipant = CType(.Participant.Copy, WIC.Participant.Participant)
                    .Dispose()

                End With

                'Disable the Mid-certification Assessment menu items if the assessment was completed
                If mParticipant.MidCertificationAssessment.CompletedDate <> Nothing Then
                    ' Once CompletedDate is set, both the toolbar button and the menu item for the
                    ' assessment are disabled.
                    tbbMidCertificationAssessment.Enabled = False
                    miMidCertificationAssessment.Enabled = False
                End If

                ' The updated participant is pushed to the controls before the interface is
                ' reinitialized.
                SetParticipantOnControls()

                ' Reinitialize the interface controls
                InitializeInterface(False)
            End If

        Catch exp As Exception
            ' The exception is rethrown to the caller.
            Throw exp
        End Try
    End Sub

#End Region

End Class
