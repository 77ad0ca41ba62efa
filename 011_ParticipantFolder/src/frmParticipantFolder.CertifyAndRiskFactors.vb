' Holds the certification, risk factor, VOC document and peer counselor contact actions of the
' participant folder form. Each public routine starts by calling SaveChanges(False, False, False)
' and does nothing more unless it returns True. It then checks the current staff member's
' permission and opens a dialog. When a modal dialog returns a participant, the form adopts it,
' stores a copy in mOriginalParticipant as the new unchanged baseline, and refreshes its controls
' with SetParticipantOnControls. Certify also gathers broken rules into mBrokenRules and throws
' when any exist; its Finally block turns mShouldSaveChangesActuallySave back on and recomputes
' the certification menu and toolbar state.
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Participant
Imports WIC.Security
Imports WIC.Inventory
Imports WIC.Shared.Security
Imports WIC.Windows.Participant
Imports WIC.Windows.FoodInstruments
Imports WIC.Utilities
Imports WIC.Windows.Inventory
Imports WIC.CertGuidedScript
Imports WIC.ServiceAgents
Imports WIC.Windows.Breastfeeding

Imports WIC.LocalCache

Partial Public Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private variables"
#End Region

#Region "Certify"

    ''' <summary>
    ''' Starts certification or recertification. The route depends on three things: whether a
    ''' current certification exists, its eligibility and validity, and the member's status code.
    ''' Pregnant, breastfeeding and non-breastfeeding members go to the category dialog. Other
    ''' members get a yes/no prompt that leads to the guided script. Each Exit Sub still passes
    ''' through the Finally block, so the save flag is restored and the menus are recomputed on
    ''' every path.
    ''' </summary>
    Public Sub Certify()

        Try
            '  when opening Cert GS initially, doesn't display if also displaying a question below; so display the Cert GS only after answering the question of whether to proceed with cert if household demo info is not valid and answering NO.
            '  problems occur when showing Cert GS in the finally block, so no way around this if we want to show it before displaying other forms.
            mShouldSaveChangesActuallySave = False

            ' A False result skips the whole workflow, and only the Finally block runs.
            ' mShouldSaveChangesActuallySave is False during this call.
            If Me.SaveChanges(False, False, False) Then
                ' Rules from an earlier attempt are dropped, so the exception below reports only
                ' this pass's problems.
                Me.mBrokenRules.Clear()

                ClearHalo()
                ' Set before the member's Verify call below, which runs on the same member object.
                mParticipant.Member.InvokedByCGS = Me.InvokeCGS

                'Only perform client-side rules with initial certification
                If IsCertificationCompleted() And IsEligibleCertification() Or mParticipant.Member.TerminatedDate <> Nothing Then
                    ' The member's BrokenRules are copied into the form's list next, whether or
                    ' not Verify ran on this pass.
                    mParticipant.Member.Verify()
                End If
                If mParticipant.Member.BrokenRules.Count > 0 Then
                    For Each rule As DRALENIA.BPDS.Rule In mParticipant.Member.BrokenRules
                        Me.mBrokenRules.Add(rule)
                    Next
                End If
                ' Household rules are merged only when a household exists and the flag is True by
                ' this point. The flag was set False at the top of this routine.
                If mParticipant.Household IsNot Nothing And mShouldSaveChangesActuallySave Then
                    ' Same gate as the member check: a completed eligible certification, or a
                    ' termination date on the member.
                    If (IsCertificationCompleted() AndAlso IsEligibleCertification()) OrElse mParticipant.Member.TerminatedDate <> Nothing Then
                        mParticipant.Household.Verify()
                    End If
                    If mParticipant.Household.BrokenRules.Count > 0 Then
                        For Each rule As DRALENIA.BPDS.Rule In mParticipant.Household.BrokenRules
                            Me.mBrokenRules.Add(rule)
                        Next
                    End If
                End If

                'Begin work for 1005
                If mParticipant.Member.WicStatusCode.Trim = "" Then
                    ' A blank or whitespace-only status code adds an Error rule bound to the
                    ' WICCategory field. The label "WIC Category" is put into the resource text
                    ' where its {Control Label} placeholder is.
                    Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(ResourceManager.GenericResource.R10041).Replace("{Control Label}", "WIC Category"), "", "WICCategory")
                End If
                'End work for 1005

                'Begin work for 1002
                If WIC.LocalCache.BusinessRules.GetVENAIsRequired AndAlso mParticipant.VenaContacts IsNot Nothing AndAlso mParticipant.VenaContacts.Count > 0 Then
                    'sort before coming in.  this prevents deleted/updated contacts from being saved before insert.
                    mParticipant.VenaContacts.Sort("ContactDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
                    ' After the descending sort, item 0 is the newest contact. The warning applies
                    ' only when that contact is dated today and has no certification start date.
                    If mParticipant.VenaContacts.Item(0).ContactDate = Date.Today AndAlso mParticipant.VenaContacts.Item(0).CertStartDate = Nothing Then
                        ' Only a start with no certification, or with an ended one, is warned
                        ' about. An open certification skips the prompt.
                        If mParticipant.Certification Is Nothing OrElse mParticipant.Certification.EndDate <> Nothing Then
                            Dim result As MsgBoxResult = MsgBox("A nutrition assessment contact exists for today. If you start a certification while the nutrition assessment contact exists, the certification cannot be completed until tomorrow." & vbNewLine & "Click OK to start the certification anyway, or click Cancel and delete the nutrition assessment contact before starting the certification.", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, MessageBoxCaption)
                            ' Cancel leaves the routine without certifying. The Finally block
                            ' still resets the flag and the menus.
                            If result = vbCancel Then
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                'End work for 1002

                If Me.mBrokenRules.Count > 0 Then
                    ' Any rule from the member, the household or the status code check stops the
                    ' workflow here. Catch rethrows, so the caller receives the exception with the
                    ' full rule list.
                    Throw New DRALENIA.BPDS.FormVerificationException(Me.mBrokenRules)
                End If

                ' Update access on the certify screen is required for every route below. Without
                ' it only the message in the Else branch is shown.
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.CertifyScreen) Then

                    ' With a current certification the routine goes to the recertification or
                    ' pending-certification routes. Without one it goes to the first-certification
                    ' route further down.
                    If Me.mParticipant.Certification IsNot Nothing Then

                        'You can not Verify or Certify a participant if the Certification is inelible or Exceeded the certification limit
                        If IsIneligibleCertification() Then
                            ' An ineligible certification shows its message and stops before any
                            ' dialog opens.
                            MsgBox(mResourceManager.GetString(ResourceManager.GenericResource.R10020), MsgBoxStyle.Exclamation, MessageBoxCaption)
                            Exit Sub
                        Else
                            ' Answering Yes to the available-benefits question aborts. No
                            ' continues into the validity checks.
                            If HasAvailableBenefits() Then
                                If MsgBox("Valid benefits are still available for this participant through Issue Benefits.  Would you like to abort the certification process?",
                                     MsgBoxStyle.Question + MsgBoxStyle.YesNo, MessageBoxCaption) = MsgBoxResult.Yes Then Exit Sub
                            End If

                            ' A valid certification leads to recertification. Otherwise the
                            ' pending certification id decides the route.
                            If IsValidCertification() Then
                                ' These three status codes recertify through the category dialog
                                ' in recert mode instead of the guided script prompt.
                                If (Me.mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant) _
                                    OrElse (Me.mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding) _
                                    OrElse (Me.mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding) Then

                                    ' The dialog works on the form's participant instance. Its
                                    ' Participant is read back only on OK, and it is disposed
                                    ' after CloseParticipantFolder has been read.
                                    Dim dlg As New frmCertificationWicCategory
                                    dlg.InRecertMode = True
                                    dlg.Participant = CType(mParticipant, WIC.Participant.Participant)
                                    dlg.ServiceSite = mServiceSite

                                    ' On OK the dialog's participant replaces the form's. A copy
                                    ' becomes the new baseline, and InitializeInterface(False)
                                    ' rebuilds the tabs from it.
                                    If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                                        mParticipant = dlg.Participant
                                        mOriginalParticipant = dlg.Participant.Copy()
                                        Me.SetParticipantOnControls()
                                        Me.InitializeInterface(False) 'show recert tab and validating recert date
                                    End If
                                    ' Checked whatever the dialog result was, so the dialog can
                                    ' close the folder even after Cancel.
                                    If dlg.CloseParticipantFolder Then
                                        Me.Close()
                                    End If
                                    dlg.Dispose()
                                    Me.SetFormHeader()
                                    Exit Sub
                                Else
                                    ' Holds the date of birth plus one year and marks the end of
                                    ' the infant window tested below.
                                    Dim FifteenMonthsAfter As DateTime = Me.Participant.Member.DateOfBirth.AddYears(1)
                                    ' Counts days from today to the certification end date. For
                                    ' example, an end date 50 days ahead gives 50, which is over
                                    ' 45, so the message shows and the routine exits. At 45 days
                                    ' or fewer, or with an end date already past (a negative
                                    ' count), the next branches are tried.
                                    If DateDiff(DateInterval.Day, Date.Today, mParticipant.Certification.EndDate) > 45 Then
                                        '  7.0/7.1 changed to 45 FROM 60
                                        MsgBox(mResourceManager.GetString(ResourceManager.GenericResource.R10018), MsgBoxStyle.Exclamation, MessageBoxCaption) 'The Certification End Date cannot exceed the Recert Window End date + 45 days."
                                        Me.SetFormHeader()
                                        Exit Sub
                                    ElseIf (Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant) AndAlso BusinessRules.InfantReCertBefore1stBirthday() AndAlso Date.Today >= FifteenMonthsAfter.AddDays(-30) AndAlso Date.Today < FifteenMonthsAfter Then
                                        ' No is the default button. Yes opens the guided script
                                        ' with True, and No exits after refreshing the header.
                                        If MsgBox(mResourceManager.GetString(ResourceManager.GenericResource.R10021), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, MessageBoxCaption) = MsgBoxResult.Yes Then
                                            DisplayCertGuidedScript(True)
                                        Else
                                            Me.SetFormHeader()
                                            Exit Sub
                                        End If

                                    ElseIf MsgBox(mResourceManager.GetString(ResourceManager.GenericResource.R10021), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, MessageBoxCaption) = MsgBoxResult.Yes Then
                                        DisplayCertGuidedScript(True)
                                    Else
                                        Me.SetFormHeader()
                                        Exit Sub
                                    End If
                                End If
                            Else
                                ' A pending certification id of 0 means no pending certification.
                                ' Those three status codes then go to the category dialog; other
                                ' codes go to the prompt.
                                If Me.mParticipant.Member.PendingCertificationId = 0 Then
                                    If Participant.Certification IsNot Nothing Then
                                        If (mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant) OrElse _
                                            (mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding) _
                                            OrElse (mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding) Then
                                            ' Same category dialog handling as the
                                            ' valid-certification branch: adopt the participant on
                                            ' OK, honour CloseParticipantFolder, dispose, then
                                            ' refresh the header.
                                            Dim recertdlg As New frmCertificationWicCategory
                                            recertdlg.InRecertMode = True
                                            recertdlg.Participant = CType(Me.mParticipant, WIC.Participant.Participant)
                                            recertdlg.ServiceSite = mServiceSite

                                            If recertdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                                                Me.mParticipant = recertdlg.Participant
                                                mOriginalParticipant = recertdlg.Participant.Copy()
                                                Me.SetParticipantOnControls()
                                                Me.InitializeInterface(False) 'show recert tab and validating recert date
                                            End If
                                            If recertdlg.CloseParticipantFolder Then
                                                Me.Close()
                                            End If
                                            recertdlg.Dispose()
                                            Me.SetFormHeader()
                                            Exit Sub
                                        End If
                                    End If
                                    ' Reached for status codes outside the three that use the
                                    ' category dialog, or when Participant.Certification is
                                    ' Nothing.
                                    If MsgBox(mResourceManager.GetString(ResourceManager.GenericResource.R10021), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, MessageBoxCaption) = MsgBoxResult.Yes Then
                                        DisplayCertGuidedScript(True)
                                    Else
                                        Me.SetFormHeader()
                                        Exit Sub
                                    End If
                                Else
                                    ' Begin BFEW 7.21.2.1
                                    ' Adding Code Changes based on DD 2.7.35	If there is Pending Certification	if the End Date <> Nothing and there is an Ineligible reason code and the Cert Start Date is less than Today’s date.	Open Ineligible Cert Date flow.

                                    ' for BFEW 7.21.2.1 see NOTE "Open Certification Ineligible Date Flow", Cert Guided Script modification.
                                    If mParticipant.Certification.IneligibleReasonCode.Trim.Length > 0 AndAlso mParticipant.Certification.StartDate < Date.Today Then


                                        ' Runs only when the pending certification has an
                                        ' ineligible reason code and started before today. For the
                                        ' three category status codes the category dialog is used
                                        ' again and the routine exits before a new certification
                                        ' is built.
                                        If Me.Participant.Certification IsNot Nothing Then
                                            If (mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant) OrElse _
                                                (mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding) _
                                                OrElse (mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding) Then
                                                Dim recertdlg As New frmCertificationWicCategory
                                                recertdlg.InRecertMode = True
                                                recertdlg.Participant = CType(Me.mParticipant, WIC.Participant.Participant)
                                                recertdlg.ServiceSite = mServiceSite

                                                If recertdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                                                    Me.mParticipant = recertdlg.Participant
                                                    mOriginalParticipant = recertdlg.Participant.Copy()
                                                    Me.SetParticipantOnControls()
                                                    Me.InitializeInterface(False)
                                                End If
                                                If recertdlg.CloseParticipantFolder Then
                                                    Me.Close()
                                                End If
                                                recertdlg.Dispose()
                                                Me.SetFormHeader()
                                                Exit Sub
                                            End If
                                        End If

                                        ' Builds a new certification that starts today at the
                                        ' staff member's agency and clinic. It carries over the
                                        ' member's current residency and identification proof
                                        ' values.
                                        Dim ObjCert As New WIC.Participant.Certification
                                        With ObjCert
                                            .StartDate = Date.Today
                                            .AgencyId = ApplicationManager.CurrentStaffMember.Location.AgencyId
                                            .ClinicId = ApplicationManager.CurrentStaffMember.Location.ClinicId
                                            .StateWicId = mParticipant.StateWicId
                                            .OldResidencyProof = mParticipant.Member.ResidencyProofCode
                                            .OldResidencyVerifiedDate = mParticipant.Member.ResidencyVerifiedDate
                                            .OldIdentificationProof = mParticipant.Member.IdentificationProofCode

                                            ' An infant whose status is no longer valid is moved
                                            ' to Child on the member, the existing certification
                                            ' and the new one together, so all three agree.
                                            If mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant AndAlso Not mParticipant.Member.IsValidWicStatus Then
                                                'Not valid infant. so, switch to child category.
                                                mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Child
                                                mParticipant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.Child
                                                ObjCert.WicStatusCode = WIC.Common.Enums.WicStatusCode.Child
                                            End If

                                            ' A new certification that has no status code yet
                                            ' takes the member's code. After a switch to Child it
                                            ' already has one.
                                            If ObjCert.WicStatusCode.Trim.Length = 0 Then
                                                ObjCert.WicStatusCode = mParticipant.Member.WicStatusCode
                                            End If

                                            .ResolveHighRisk = "1"
                                        End With

                                        ' The service returns the saved certification. Its
                                        ' CertificationId becomes the member's pending
                                        ' certification id, so a later call no longer takes the 0
                                        ' branch.
                                        ObjCert = WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveCertification(ObjCert)
                                        mParticipant.Certification = ObjCert
                                        mParticipant.Member.PendingCertificationId = ObjCert.CertificationId

                                        ' The high-risk flag is cleared before the member is
                                        ' saved. The baseline copy is taken after both saves, so
                                        ' the form does not treat the saved values as changes.
                                        mParticipant.Member.IsHighRisk = False
                                        mParticipant.Member = WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveMember(mParticipant.Member)
                                        mOriginalParticipant = mParticipant.Copy()

                                    End If

                                    ' Opened both when a new certification was just created and
                                    ' when the ineligible-date condition did not hold. The
                                    ' participant is read back whatever the dialog result was.
                                    Dim CertGuidedScriptDlg As New frmCertificationGuidedScript
                                    CertGuidedScriptDlg.Participant = mParticipant
                                    CertGuidedScriptDlg.ServiceSite = mServiceSite
                                    CertGuidedScriptDlg.RemoveIncompleteCert = Me.RemovedIncompleteCert

                                    CertGuidedScriptDlg.ShowDialog()

                                    ' The guided script's participant is adopted without checking
                                    ' DialogResult, unlike the category dialog paths.
                                    Me.mParticipant = CertGuidedScriptDlg.Participant
                                    Me.mOriginalParticipant = CertGuidedScriptDlg.Participant.Copy()

                                    Me.SetParticipantOnControls()
                                    ' Rebuilds the certification-related tabs from the adopted
                                    ' participant before the close request is checked.
                                    Me.InitializeInterface(False) 'show certification-related tabs and validate certification information

                                    If CertGuidedScriptDlg.CloseParticipantFolder Then
                                        Me.Close()
                                    End If

                                    CertGuidedScriptDlg.Dispose()
                                    Me.SetFormHeader()
                                    Exit Sub
                                End If
                            End If
                        End If
                    Else
                        ' With no current certification, the three category status codes go to the
                        ' category dialog only when the application date is before today.
                        ' Otherwise a prompt is shown.
                        If (Me.mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant) OrElse (Me.mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding) OrElse (Me.mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding) Then
                            ' An application dated today or later skips the category dialog and
                            ' falls through to the guided script prompt.
                            If Me.mParticipant.Member.ApplicationDate < Date.Today Then
                                Dim dlg As New frmCertificationWicCategory
                                If Me.mParticipant.Certifications Is Nothing Then
                                    dlg.InRecertMode = False
                                Else
                                    ' Recert mode is on only when the participant's certification
                                    ' list is present and has at least one entry. The cast expects
                                    ' that list to be an ArrayList.
                                    dlg.InRecertMode = (CType(Me.mParticipant.Certifications, System.Collections.ArrayList).Count > 0)
                                End If
                                dlg.Participant = CType(Me.mParticipant, WIC.Participant.Participant)
                                dlg.ServiceSite = Me.mServiceSite

                                If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                                    ' Here the participant is assigned through the Participant
                                    ' property rather than the mParticipant field used elsewhere.
                                    Me.Participant = dlg.Participant
                                    mOriginalParticipant = dlg.Participant.Copy()
                                    Me.SetParticipantOnControls()
                                    Me.InitializeInterface(False)

                                    ' On this route the folder closes only after OK, because the
                                    ' check sits inside the OK branch.
                                    If dlg.CloseParticipantFolder Then
                                        Me.Close()
                                    End If
                                End If
                                dlg.Dispose()
                                Me.SetFormHeader()
                                Exit Sub
                            Else
                                If MsgBox(mResourceManager.GetString(ResourceManager.GenericResource.R10021), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, MessageBoxCaption) = MsgBoxResult.Yes Then
                                    ' The guided script gets False on the routes without a current
                                    ' certification and True on the routes with one.
                                    DisplayCertGuidedScript(False)

                                End If
                            End If

                        Else
                            If MsgBox(mResourceManager.GetString(ResourceManager.GenericResource.R10021), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, MessageBoxCaption) = MsgBoxResult.Yes Then
                                DisplayCertGuidedScript(False)
                            End If

                        End If
                    End If
                Else
                    ' The no-permission text puts one resource string into the #MSG# placeholder
                    ' of another.
                    MsgBox(mResourceManager.GetString(ResourceManager.GenericResource.R5001).Replace("#MSG#", mResourceManager.GetString(ResourceManager.GenericResource.R5018)), MsgBoxStyle.Exclamation, MessageBoxCaption)
                End If
                ' Reached only by routes that do not leave through Exit Sub, such as the guided
                ' script prompts on the no-certification routes and the missing-permission
                ' message.
                Me.SetPbfMomMenuEnabledState()
            End If

        Catch ex As Exception
            ' Rethrows, so the caller handles both FormVerificationException and service failures.
            Throw ex
        Finally
            'BEGIN:  BFEW 7.22.4
            mShouldSaveChangesActuallySave = True
            'END:  BFEW 7.22.4
            'Begin work for 991
            'RF_Incomplete_Certification
            Me.SetMenuItemRemoveIncompleteCert()

            ' Runs on every exit. A valid current certification turns the standard menu items on.
            If Not mParticipant.Certification Is Nothing AndAlso mParticipant.Certification.IsValid Then
                Me.SetMenuItems(True)
            End If
            ' A valid certification that started today disables both the certification menu item
            ' and its toolbar button, so the same day cannot be certified twice.
            If Not mParticipant.Certification Is Nothing AndAlso mParticipant.Certification.IsValid AndAlso mParticipant.Certification.StartDate = Today Then
                miCertification.Enabled = False
                tbbCertification.Enabled = False
            End If
            ' Evaluated last, so a False result disables certification even when the checks above
            ' left it enabled.
            If AllowInfantRecerts() = False Then
                miCertification.Enabled = False
                tbbCertification.Enabled = False
            End If
            'End work for 991
        End Try

    End Sub

#End Region




#Region "Call Up Risk Factors"

    ''' <summary>
    ''' Opens the certification risk factor dialog for the current certification. The dialog works
    ''' on copies of the participant and its risk factor list, so the form's data changes only when
    ''' the dialog returns OK.
    ''' </summary>
    Public Sub AssignRiskFactors()
        Try
            ' First of all, check this memeber is eligible to get associated certification objects (only one in Certification table)
            ' Otherwise, you will get excess certification assignements to more than one certifications
            If SaveChanges(False, False, False) Then
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.RiskFactorDetailsSection) Then

                    If Not Me.mParticipant.Certification Is Nothing Then
                        Dim assignRiskFactorsDlg As frmCertificationRiskFactors
                        Dim origProductsCopy As New RiskFactors 'orig copy of risk factors list
                        ' The copied list goes to the dialog. Cancelling leaves the form's own
                        ' CertificationRiskFactors unchanged.
                        origProductsCopy = CType(Me.mParticipant.CertificationRiskFactors.Copy(), WIC.Participant.RiskFactors)
                        assignRiskFactorsDlg = New frmCertificationRiskFactors
                        ' The dialog gets its own participant copy. On OK that copy replaces
                        ' mParticipant, and another copy becomes the baseline.
                        assignRiskFactorsDlg.Participant = CType(Me.mParticipant.Copy(), WIC.Participant.Participant)
                        With assignRiskFactorsDlg
                            .StateWicId = Me.mParticipant.Member.StateWicId
                            ' The id of the current certification tells the dialog which
                            ' certification the factors belong to. A participant without a
                            ' certification never reaches this line.
                            .CertificationId = Me.mParticipant.Certification.CertificationId
                            .WicStatusCode = Me.mParticipant.Member.WicStatusCode
                            .DateOfBirth = Me.mParticipant.Member.DateOfBirth
                            .CertificationRiskFactors = origProductsCopy
                        End With
                        If assignRiskFactorsDlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                            Me.mParticipant = assignRiskFactorsDlg.Participant
                            Me.mOriginalParticipant = CType(Me.Participant.Copy(), WIC.Participant.Participant)
                        End If

                        ' Checked after OK and after Cancel alike, so an empty list always
                        ' produces the warning.
                        If Me.mParticipant.CertificationRiskFactors.Count = 0 Then
                            MsgBox("No risk factors assigned to the current certification.", MsgBoxStyle.Exclamation, "Assign Certification Risk Factors")
                        End If

                        ' Fix so all risk factors check out properly.
                        Me.SetParticipantOnControls()

                        ' Disposed only after its Participant has been read.
                        assignRiskFactorsDlg.Dispose()

                        origProductsCopy = Nothing
                    End If

                Else
                    ' Needs Create access on the risk factor details section. Otherwise the R5001
                    ' text is shown with R5019 in its #MSG# placeholder.
                    MsgBox(mResourceManager.GetString(ResourceManager.GenericResource.R5001).Replace("#MSG#", mResourceManager.GetString(ResourceManager.GenericResource.R5019)), MsgBoxStyle.Exclamation, MessageBoxCaption)
                End If

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

#End Region

#Region "Call Up VOCRisk Factors"

    ''' <summary>
    ''' Same flow as AssignRiskFactors with the VOC risk factor dialog and its own warning caption.
    ''' It needs the same permission.
    ''' </summary>
    Public Sub AssignVOCRiskFactors()
        Try
            ' First of all, check this memeber is eligible to get associated certification objects (only one in Certification table)
            ' Otherwise, you will get excess certification assignements to more than one certifications
            If SaveChanges(False, False, False) Then
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.RiskFactorDetailsSection) Then

                    If Not Me.mParticipant.Certification Is Nothing Then
                        Dim origProductsCopy As New RiskFactors 'orig copy of risk factors list
                        ' The dialog edits this copied list. The form's list changes only when OK
                        ' brings back the dialog's participant.
                        origProductsCopy = CType(Me.mParticipant.CertificationRiskFactors.Copy(), WIC.Participant.RiskFactors)
                        Dim assignRiskFactorsDlg As New frmVOCCertificationRiskFactors
                        assignRiskFactorsDlg.Participant = CType(Me.mParticipant.Copy(), WIC.Participant.Participant)
                        With assignRiskFactorsDlg
                            .StateWicId = Me.mParticipant.Member.StateWicId
                            .CertificationId = Me.mParticipant.Certification.CertificationId
                            .WicStatusCode = Me.mParticipant.Member.WicStatusCode
                            .DateOfBirth = Me.mParticipant.Member.DateOfBirth
                            .CertificationRiskFactors = origProductsCopy
                        End With
                        ' On OK the dialog's participant is adopted and a copy of it becomes the
                        ' baseline.
                        If assignRiskFactorsDlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                            Me.mParticipant = assignRiskFactorsDlg.Participant
                            Me.mOriginalParticipant = CType(Me.Participant.Copy(), WIC.Participant.Participant)
                        End If

                        ' Checked after the dialog closes whatever its result was, so an empty
                        ' list warns even after Cancel.
                        If Me.mParticipant.CertificationRiskFactors.Count = 0 Then
                            MsgBox("No risk factors assigned to the current certification.", MsgBoxStyle.Exclamation, "Assign Risk Factors for VOC Certification")
                        End If

                        ' Fix so all risk factors check out properly.
                        Me.SetParticipantOnControls()

                        assignRiskFactorsDlg.Dispose()

                        origProductsCopy = Nothing
                    End If

                Else
                    MsgBox(mResourceManager.GetString(ResourceManager.GenericResource.R5001).Replace("#MSG#", mResourceManager.GetString(ResourceManager.GenericResource.R5019)), MsgBoxStyle.Exclamation, MessageBoxCaption)
                End If

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

#End Region

#Region "VOC Document"

    ''' <summary>
    ''' Unlike the other actions, this checks for a current certification before calling
    ''' SaveChanges. A participant without one gets neither a save nor a message.
    ''' </summary>
    Public Sub CreateVocDocument()  ' VOC1   673-First Check if the Participant has a "Closed" certification, Or "Open" and  VOC 02 is Missing then allow the user to proceed.
        Dim objCertification As New WIC.Participant.Certification()
        Try
            If Not Me.mParticipant.Certification Is Nothing Then
                If SaveChanges(False, False, False) Then
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.VocDocument) Then

                        ' The certification is read again from the service, so the VOC count
                        ' reflects stored data rather than the form's copy.
                        objCertification = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetCertification(Me.mParticipant.Certification.CertificationId)
                        ' A VOC document is allowed only while the stored count is below the
                        ' configured maximum. For example, with a maximum of 2, a count of 1 opens
                        ' the dialog and a count of 2 shows the limit message.
                        If objCertification.VOCCount < BusinessRules.GetVOCAllowedCount Then ' 675-If Participant has Closed/Expired/Ineligible certification and VOC2 does not exist
                            Dim Vocdlg As New frmVOCDocument
                            ' The dialog gets the form's participant itself, not a copy.
                            Vocdlg.Participant = Me.Participant
                            If Vocdlg.ShowDialog() = Windows.Forms.DialogResult.OK Then

                                ' The baseline and the working participant are separate copies, so
                                ' editing one does not change the other.
                                Me.mOriginalParticipant = Vocdlg.Participant.Copy()

                                Me.mParticipant = Vocdlg.Participant.Copy
                                Me.SetParticipantOnControls()

                                ' certification is terminated.
                                If Vocdlg.Participant.Member.IsTerminated Then
                                    ' Benefit issuing is switched off only when the termination
                                    ' date is today or earlier. A future termination leaves it
                                    ' enabled.
                                    If Vocdlg.Participant.Member.TerminatedDate <= Today Then
                                        tbbIssueChecks.Enabled = False
                                        miIssueChecks.Enabled = False
                                    End If
                                    ' terminated members cannot produce VOC documents
                                    miManuallyTerminateParticipant.Enabled = False
                                    ' Production and manual termination are switched off and
                                    ' reinstatement is switched on, because the member is now
                                    ' terminated.
                                    miProduceVocDocument.Enabled = False
                                    miReinstateTerminatedParticipant.Enabled = True
                                    ' The reason label shows the dictionary description for the
                                    ' certification's termination reason code, and the date label
                                    ' uses the MM/dd/yyyy format.
                                    Me.CtlDemographics.lblTerminationReasonVal.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.TerminationReasons, Vocdlg.Participant.Certification.TerminationReasonCode, False)
                                    Me.CtlDemographics.lblTerminationDateVal.Text = Format(Vocdlg.Participant.Certification.TerminationDate, "MM/dd/yyyy")
                                Else
                                    ' The count is read again because the dialog may have just
                                    ' added a VOC document. The menu item stays enabled only while
                                    ' the count is still below the maximum.
                                    objCertification = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetCertification(Me.mParticipant.Certification.CertificationId)
                                    If objCertification.VOCCount < BusinessRules.GetVOCAllowedCount Then ' 675-If Participant has Closed/Expired/Ineligible certification and VOC2 does not exist
                                        miProduceVocDocument.Enabled = True
                                    Else
                                        miProduceVocDocument.Enabled = False
                                    End If
                                End If
                            End If
                            Vocdlg.Dispose()
                        Else
                            MsgBox(mResourceManager.GetString(ResourceManager.GenericResource.R10017), MsgBoxStyle.Exclamation, MessageBoxCaption) 'The Maximum VOC requirement is completed. A VOC Document cannot be produced."
                        End If
                    Else
                        ' This message takes its arguments through ResourceManager and uses the
                        ' form's Text as its caption, unlike the other permission messages.
                        MsgBox(WIC.Common.ResourceManager.GetString(ResourceManager.GenericResource.R5109, New String() {"produce", "VOC Document"}), MsgBoxStyle.Exclamation, Text)
                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

#End Region

#Region "Manage BF Peer Counselor Contacts"

    ''' <summary>
    ''' Needs only Read access to the contact screen. It opens a non-modal history window keyed by
    ''' state WIC id, with the name built as first name, a space, then last name.
    ''' </summary>
    Public Sub ManageBfPeerCounselorContacts()
        Try
            ' First of all, check this memeber is eligible to get associated certification objects (only one in Certification table)
            ' Otherwise, you will get excess seletions to  more than one certifications
            If Me.SaveChanges(False, False, False) Then
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.BfPcContactMgmtScreen) Then

                    Dim frmBfPeerCounselor As New frmContactHistory
                    frmBfPeerCounselor.ParticipantName = Me.mParticipant.Member.FirstName + " " + Me.mParticipant.Member.LastName
                    frmBfPeerCounselor.StateWicId = Me.mParticipant.StateWicId
                    ' Show returns at once and the window is not disposed here, so it stays open
                    ' next to the folder and its changes are not read back into this form.
                    frmBfPeerCounselor.Show()

                Else
                    ' The R5001 text is shown with R5038 in its #MSG# placeholder when the
                    ' permission check fails.
                    MsgBox(mResourceManager.GetString(ResourceManager.GenericResource.R5001).Replace("#MSG#", mResourceManager.GetString(ResourceManager.GenericResource.R5038)), MsgBoxStyle.Exclamation, MessageBoxCaption)
                End If

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

#End Region

End Class
