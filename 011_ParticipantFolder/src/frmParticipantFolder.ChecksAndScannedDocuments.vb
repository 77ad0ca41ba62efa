Imports DRALENIA.BPDS

Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.Community
Imports WIC.Participant
Imports WIC.Security
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports WIC.Windows.Participant
Imports WIC.Windows.FoodInstruments
Imports WIC.Database
Imports WIC.Inventory
Imports WIC.Windows.Breastfeeding
Imports ApplicationModeType = WIC.Common.Utilities.ApplicationModeType
Imports System.Drawing
Imports WIC.Messages.AppStateListener
Partial Public Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form
#Region "Class Level Variables"

    ' Witembld 46873- Issue Breastfeeding Items and support Scan a Document and view scanned documents
    'Witembld 46873- Issue Breastfeeding Items and support Scan a Document and view scanned documents
    'Witembld 46873- Issue Breastfeeding Items and support Scan a Document and view scanned documents

#End Region


#Region "Properties"

    ''' <summary>
    ''' Formats a ten-digit number as 3-3-4, e.g. "5551234567" becomes "555-123-4567". An empty
    ''' string returns an empty string. A non-empty string needs at least 10 characters or Substring
    ''' throws, and characters past the tenth are dropped.
    ''' </summary>
    Private Function FormatTelephone(ByVal telephone As String) As String
        Try
            Dim sb As New System.Text.StringBuilder
            If telephone.Length > 0 Then
                sb.Append(telephone.Substring(0, 3) + "-" + telephone.Substring(3, 3) + "-" + telephone.Substring(6, 4))
            End If
            Return sb.ToString
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Shows the breastfeeding issuance history for the current member. This needs read access to
    ''' WeighCounsel. Without it, a message is shown and nothing opens. Nothing opens when Member is
    ''' Nothing.
    ''' </summary>
    Public Sub ShowBreastfeedingIssuanceHistory()
        Try
            'check permission to show the issuance history
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadAccess, FeatureTypeEnum.WeighCounsel) = False Then
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5022)), MsgBoxStyle.Exclamation, MessageBoxCaption)
                Exit Sub
            End If
            If Not Participant.Member Is Nothing Then
                Dim fh As New WIC.Windows.Breastfeeding.frmIssuanceHistory
                fh.Mode = IssuanceTypeEnum.Issue
                'witembld:46873 Issue Breastfeeding items and support Scan Document and view Scanned Documents
                fh.ApplicationMode = WIC.Common.Utilities.ApplicationMode
                'Load the info for this participant
                fh.StateWicId = Participant.Member.StateWicId
                'Display the participant name in the header
                Dim sb As New System.Text.StringBuilder
                ' The name is shown only when both first and last names are non-empty. Otherwise
                ' the header gets an empty string rather than a partial name.
                If Not Participant.Member.FirstName = String.Empty And Not Participant.Member.LastName = String.Empty Then
                    With sb
                        .Append(Participant.Member.FirstName)
                        .Append(" ")
                        .Append(Participant.Member.LastName)
                    End With
                End If
                fh.FullName = sb.ToString
                'Provide Help
                If WIC.Common.Utilities.ApplicationMode = Utilities.ApplicationModeType.V1 Then
                    ' The help namespace follows the application mode. Any other mode leaves
                    ' HelpNamespace at its previous value.
                    HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Clinic)
                ElseIf WIC.Common.Utilities.ApplicationMode = Utilities.ApplicationModeType.V2 Then
                    HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Community)
                ElseIf WIC.Common.Utilities.ApplicationMode = Utilities.ApplicationModeType.MigrantElearning Then
                    HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.MigrantElearning)
                End If
                fh.HelpProvider = "Common\Breastfeeding_Item_Issuance_History_SCREEN.htm"
                fh.ShowDialog()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Opens the breastfeeding issuance form. It checks the same feature as the history view, with
    ''' write access.
    ''' </summary>
    Public Sub IssueBreastfeedingItems()
        Try
            ' Check permission to Issue Breasfeeding items
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWriteAccess, FeatureTypeEnum.WeighCounsel) Then
                Dim frmIssueBFItems As New WIC.Windows.Breastfeeding.frmIssuance
                frmIssueBFItems.StateWicId = mParticipant.StateWicId
                ' The middle initial and a trailing space are added only when the initial is
                ' non-blank after trimming. For example, "Ann", "B", "Lee" gives "Ann B Lee", and
                ' a blank initial gives "Ann Lee".
                frmIssueBFItems.FullName = mParticipant.Member.FirstName + " " + IIf(mParticipant.Member.MiddleInitial.Trim = "", "", mParticipant.Member.MiddleInitial + " ") + mParticipant.Member.LastName
                frmIssueBFItems.Mode = IssuanceTypeEnum.Issue
                frmIssueBFItems.ShowDialog()
            Else
                'display a message on not having permission
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", IssueBreastfeedingItemsMessage), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Pending edits are saved first. If SaveChanges returns False, nothing opens. The outer
    ''' Finally restores the cursor on every path, including permission denial and exceptions.
    ''' </summary>
    Public Sub ScanDocument()
        ' Check permission to Scan a Document
        Try
            Try
                If SaveChanges(False, False, False) Then
                    Cursor = Cursors.WaitCursor
                    ' Unknown remains when the mode is not one of the three listed below.
                    Dim helpNamespaceMode As WIC.Common.HelpIntegration.MainExecutableModeEnum = WIC.Common.HelpIntegration.MainExecutableModeEnum.Unknown
                    If WIC.Common.Utilities.ApplicationMode = Utilities.ApplicationModeType.V1 Then
                        helpNamespaceMode = WIC.Common.HelpIntegration.MainExecutableModeEnum.Clinic
                    ElseIf WIC.Common.Utilities.ApplicationMode = Utilities.ApplicationModeType.V2 Then
                        helpNamespaceMode = WIC.Common.HelpIntegration.MainExecutableModeEnum.Community
                    ElseIf WIC.Common.Utilities.ApplicationMode = Utilities.ApplicationModeType.MigrantElearning Then
                        helpNamespaceMode = WIC.Common.HelpIntegration.MainExecutableModeEnum.MigrantElearning
                    End If

                    ' The pending-changes save above has already run by the time this permission
                    ' check can deny access.
                    If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWriteAccess, FeatureTypeEnum.DocumentImageScan) Then
                        'Multiply the max request length by 0.75, since content will be Base-64 Encoded, and I'm doing a little math
                        'to get around the SOAP envelope that will get wrapped around the request during transmission
                        Using fScanResults As New WIC.Windows.Common.frmScanDocument(WIC.Common.ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.DocumentImageScan), "Scan a Document", WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, helpNamespaceMode), "Clinic\Scan_a_Document_SCREEN.htm", CType(WIC.ServiceAgents.Instance.SystemServicesAgent.GetMaxRequestLength(32768) * 0.75, Int64), False)
                            fScanResults.rdoGrayScaleQuality.Checked = True
                            fScanResults.UseSinglePageMode = True
                            If fScanResults.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                                Using fScannedDocInfo As New frmScannedDocumentInformation
                                    fScannedDocInfo.Icon = WIC.Common.ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.ScannedDocument)
                                    ' The scanned bytes go to a temporary .tif file so the
                                    ' information dialog can work from a file name. The file is
                                    ' not deleted here.
                                    Dim documentFile As String = WIC.Common.Utilities.GetTemporaryFileName(".tif")
                                    System.IO.File.WriteAllBytes(documentFile, fScanResults.DocumentData)
                                    fScannedDocInfo.FileName = documentFile
                                    fScannedDocInfo.StateWicId = mParticipant.StateWicId
                                    fScannedDocInfo.ShowDialog()
                                End Using
                            End If
                        End Using
                    Else
                        'display a message on not having permission
                        MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", ScanDocumentMessage), MsgBoxStyle.Exclamation, MessageBoxCaption)
                    End If
                End If
            Catch ex As Exception
                Throw ex
            End Try
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Viewing needs only read access to DocumentImageScan, while scanning needs read-write access.
    ''' </summary>
    Public Sub ViewScannedDocuments()
        Try
            ' Check permission to View Scanned Documents 
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadAccess, FeatureTypeEnum.DocumentImageScan) Then
                Using frm As New frmScannedDocuments
                    frm.Icon = WIC.Common.ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.ScannedDocument)
                    frm.StateWicId = mParticipant.StateWicId
                    frm.ShowDialog()
                End Using
            Else
                'display a message on not having permission
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", ViewScanDocumentMessage), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Saves pending changes, then lets the user pick household checks to void. Benefit history is
    ''' reloaded only when the dialog returns OK.
    ''' </summary>
    Public Sub VoidChecks()
        Try
            If SaveChanges(False, False, False) Then
                If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWriteAccess, FeatureTypeEnum.FoodInstruments) Then
                    Dim fIdentifyChecks As New WIC.Windows.FoodInstruments.frmIdentifyChecks
                    fIdentifyChecks.Mode = WIC.Windows.FoodInstruments.frmIdentifyChecks.ModeEnum.Void
                    fIdentifyChecks.HouseholdId = mParticipant.Member.HouseholdId
                    If fIdentifyChecks.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                        LoadFIHistory()
                    End If
                    ' A form shown with ShowDialog is not disposed when it closes, so it is
                    ' disposed explicitly.
                    fIdentifyChecks.Dispose()
                    fIdentifyChecks = Nothing
                Else
                    'display a message on not having permission
                    MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5034)), MsgBoxStyle.Exclamation, "Participant Folder")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Uses the same flow as voiding, with lost/stolen mode. History is reloaded only on OK.
    ''' </summary>
    Public Sub MarkChecksLostStolen()
        Try
            If SaveChanges(False, False, False) Then
                If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWriteAccess, FeatureTypeEnum.FoodInstruments) Then
                    Dim fIdentifyChecks As New WIC.Windows.FoodInstruments.frmIdentifyChecks
                    fIdentifyChecks.Mode = WIC.Windows.FoodInstruments.frmIdentifyChecks.ModeEnum.MarkLostStolen
                    fIdentifyChecks.HouseholdId = mParticipant.Member.HouseholdId
                    If fIdentifyChecks.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                        LoadFIHistory()
                    End If
                    fIdentifyChecks.Dispose()
                    fIdentifyChecks = Nothing
                Else
                    'display a message on not having permission
                    MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5035)), MsgBoxStyle.Exclamation, "Participant Folder")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Uses the same flow as voiding, but benefit history is not reloaded after the dialog,
    ''' whatever its result.
    ''' </summary>
    Public Sub ReprintChecksCustodyChange()
        Try
            If SaveChanges(False, False, False) Then
                If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWriteAccess, FeatureTypeEnum.FoodInstruments) Then
                    Dim fIdentifyChecks As New WIC.Windows.FoodInstruments.frmIdentifyChecks
                    fIdentifyChecks.Mode = frmIdentifyChecks.ModeEnum.ReprintCustodyChange
                    fIdentifyChecks.HouseholdId = mParticipant.Member.HouseholdId
                    fIdentifyChecks.ShowDialog()
                    fIdentifyChecks.Dispose()
                    fIdentifyChecks = Nothing
                Else
                    'display a message on not having permission
                    MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5036)), MsgBoxStyle.Exclamation, "Participant Folder")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Unlike void, lost/stolen and reprint, this does not call SaveChanges before opening the set
    ''' dialog.
    ''' </summary>
    Public Sub AddReplaceSetOfChecks()
        Try
            'get permission from user to Add/Replace Set of checks
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWriteAccess, FeatureTypeEnum.FoodInstruments) Then
                'Obtain Printer Name
                Dim printerName As String = WIC.LocalCache.BusinessRules.ChequePrinterNameTray
                'Issuance of a replacement set of checks. Previously selected printer is sent to the ADD_REPLACE_SET screen
                Dim frmAddReplaceSet As New WIC.Windows.FoodInstruments.frmCheckSetMgmt(mParticipant)
                ' Replace only when the participant is on EBT and has checks
                frmAddReplaceSet.ReplaceOnly = CBool(If((mIsEBT = False) OrElse (mHasChecks = False), 0, 1))

                'Set the Help Provider object for the browser-based help that is
                'displayed when F1 or the Help button is clicked
                If WIC.Common.Utilities.ApplicationMode = Utilities.ApplicationModeType.V1 Then
                    HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Clinic)
                ElseIf WIC.Common.Utilities.ApplicationMode = Utilities.ApplicationModeType.V2 Then
                    HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Community)
                ElseIf WIC.Common.Utilities.ApplicationMode = Utilities.ApplicationModeType.MigrantElearning Then
                    HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.MigrantElearning)
                End If
                'Set the Help provider key for this screen to this
                frmAddReplaceSet.HelpProvider = "Clinic\add_replace_set_of_benefits__screen.htm"
                ' The dialog is shown only when the form loaded successfully. Its result is not
                ' acted on.
                If frmAddReplaceSet.LoadFormOK Then
                    If frmAddReplaceSet.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                    End If
                End If

            Else
                'Scenario processing is attempted by an agency that is not LHA/HD agency and the user attempts to add/replace a check
                'MARS U1 RFC 3391
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5037)), MsgBoxStyle.Exclamation, "Participant Folder")
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' After the dialog closes, whatever its result, mEbtSetupCompleted is reset to False and the
    ''' controls are refreshed.
    ''' </summary>
    Public Sub AddEBTSet()
        Try
            'get permission from user to Add EBT Set of checks
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWriteAccess, FeatureTypeEnum.FoodInstruments) Then
                Dim frmAddEBT As New WIC.Windows.FoodInstruments.frmAddEBTFI(mParticipant)

                If frmAddEBT.LoadFormOK Then

                    frmAddEBT.ShowDialog()

                    mEbtSetupCompleted = False
                    SetParticipantOnControls()
                End If
            Else
                'display a message on not having permission
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5037)), MsgBoxStyle.Exclamation, "Participant Folder")
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Changing tabs needs a successful save. If the save fails, the previous tab is selected
    ''' again. In every case mSelectedIndex ends equal to the selected tab and the controls are
    ''' refreshed.
    ''' </summary>
    Public Sub TabChange()
        Me.Cursor = Cursors.WaitCursor
        Try
            If utcParticipantFolder.SelectedTab.Index <> mSelectedIndex Then
                'Confirm the data is saved before switching to another tab
                If SaveChanges(False, False, False) Then
                    mSelectedIndex = utcParticipantFolder.SelectedTab.Index
                Else
                    utcParticipantFolder.SelectedTab = utcParticipantFolder.Tabs(mSelectedIndex)
                End If
            End If
            mSelectedIndex = utcParticipantFolder.SelectedTab.Index
            Me.SetParticipantOnControls()
        Catch ex As Exception
            ' A bare Throw keeps the original stack trace.
            Throw
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new certification for today and saves the participant. It then runs the
    ''' certification script dialog and reloads the form state from the participant the dialog
    ''' returns.
    ''' </summary>
    Private Sub DisplayCertGuidedScript(ByVal inRecertMode As Boolean)
        'This procedure utilizes the Sales Script functionality

        'Kill any cert that has started and not completed
        Dim cert As New WIC.Participant.Certification
        ' A pregnancy is linked only when its ExpectedDeliveryDate is still the default Date
        ' value. A postpartum record is linked under the same rule for ActualDeliveryDate.
        If Participant.Member.WicStatusCode = Enums.WicStatusCode.Pregnant Then
            If Not mParticipant.Pregnancy Is Nothing Then
                If mParticipant.Pregnancy.ExpectedDeliveryDate = Nothing Then
                    cert.PregnancyId = mParticipant.Pregnancy.PregnancyId
                Else
                    'If we get to this state, than the participant is getting cert'd as a prenatal
                    'and a previous Sales Script certification was complete
                End If
            End If
        ElseIf Participant.Member.WicStatusCode = Enums.WicStatusCode.BreastFeeding OrElse _
               Participant.Member.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then
            If Not mParticipant.Postpartum Is Nothing Then
                If mParticipant.Postpartum.ActualDeliveryDate = Nothing Then
                    cert.PostpartumId = mParticipant.Postpartum.PostpartumId
                Else
                    'If we get to this state, than the participant is getting cert'd as a postpartum
                    'and a previous Sales Script certification was complete
                End If
            End If
        End If


        cert.StartDate = Date.Today
        cert.WicStatusCode = mParticipant.Member.WicStatusCode
        cert.StateWicId = Me.Participant.Member.StateWicId
        cert.AgencyId = ApplicationManager.CurrentStaffMember.Location.AgencyId
        cert.ClinicId = ApplicationManager.CurrentStaffMember.Location.ClinicId
        ' The old identification and residency proofs are copied into the certification here,
        ' before recertification overwrites them below. Moving those overwrites above this point
        ' would lose the previous values.
        cert.OldResidencyProof = mParticipant.Member.ResidencyProofCode
        cert.OldResidencyVerifiedDate = mParticipant.Member.ResidencyVerifiedDate

        cert.OldIdentificationProof = mParticipant.Member.IdentificationProofCode
        cert.ResolveHighRisk = "1"
        Me.Participant.Certification = cert
        Me.Participant.Member.CertStartDate = Date.Today
        'If we are in 'recert' mode, than stomp all identification and residency fields
        If inRecertMode Then
            ' These codes are overwritten only after their previous values were captured in the
            ' certification.
            mParticipant.Member.IdentificationProofCode = "-1"
            mParticipant.Member.ResidencyProofCode = "-1"
        End If
        'Don't expire this cert as we are going directly into cert
        mParticipant.Member.InvokedByCGS = True
        If inRecertMode Then
            mParticipant.Member.IsHighRisk = False
        End If
        ' The participant is saved before the script opens, and the script receives the object the
        ' service returns, not the local one.
        mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(Me.Participant)
        'Invoke the UI
        Dim fSalesScript As New WIC.CertGuidedScript.frmCertificationGuidedScript
        fSalesScript.Participant = mParticipant
        fSalesScript.ServiceSite = mServiceSite
        fSalesScript.RemoveIncompleteCert = Me.RemovedIncompleteCert
        fSalesScript.InRecertification = inRecertMode
        fSalesScript.ShowDialog()
        mParticipant = fSalesScript.Participant
        ' The baseline copy is refreshed from the participant the script hands back, so changes
        ' made by the script are not seen as unsaved edits.
        mOriginalParticipant = DirectCast(mParticipant.Copy, WIC.Participant.Participant)
        Me.InvokeCGS = True
        Me.InitializeInterface(False)
        SetFormHeader()
        SetParticipantOnControls()
        RefreshParticipantList("")
        ' The refresh calls above always run before the folder is disposed at the script's
        ' request.
        If fSalesScript.CloseParticipantFolder Then
            fSalesScript.Dispose()
            Me.Dispose()
            Return
        End If
    End Sub

    ''' <summary>
    ''' Loads the participant and handles a clinic transfer, including the EBT clinic-change
    ''' exchange. If that exchange fails or is cancelled, transfer history is used before the
    ''' baseline copy is taken.
    ''' </summary>
    Private Sub LocalBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles LocalBackgroundWorker.DoWork
        Try
            ' The participant is loaded with alerts before the transfer handling below.
            mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetParticipantWithAlerts(StateWICId)
            'Handle a clinic change.
            'checking for stateWicId in the transfer history list and get the xfer from and xfer to pieces of data from there
            If IsTransferred = True Then
                'Get the current screen site
                LoadCurrentServiceSite()
                ' EBT messaging happens only when a service site was loaded and it can issue EBT.
                ' Otherwise the flag is left as it was.
                If Not mServiceSite Is Nothing AndAlso mServiceSite.CanIssueEbt Then
                    ' added for WIN-25
                    Dim Result = MsgBox("This clinic change must be communicated to JP Morgan.", MsgBoxStyle.OkCancel, MessageBoxCaption)
                    If Result = MsgBoxResult.Ok Then
                        ' added for WIN-25
                        Dim ds As New WIC.Participant.dsEBTHouseholdAccount
                        Dim ebtHhAccount As WIC.Participant.EBTHouseholdAccount
                        ebtHhAccount = New WIC.Participant.EBTHouseholdAccount(ds, System.Environment.MachineName)
                        ebtHhAccount.AddDemographicInfo(mParticipant.Household.HouseholdId, _
                                             WIC.Common.Utilities.EBTHouseholdAccountActionCode.Clinic_Change, _
                                             mParticipant.Household.Telephone1, _
                                             mParticipant.Member.FirstName, _
                                             mParticipant.Member.MiddleInitial, _
                                             mParticipant.Member.LastName, _
                                             mParticipant.Household.MailAddress, _
                                           "", _
                                             mParticipant.Household.MailCity, mParticipant.Household.MailState, _
                                             mParticipant.Household.MailZip, _
                                             mParticipant.Member.DateOfBirth, _
                                             mParticipant.Member.ClinicId, _
                                          CChar(mParticipant.Household.LanguagePreferenceCode))

                        Dim frmEBTHhDemo As New WIC.Windows.Participant.frmEBTHouseholdDemo
                        With frmEBTHhDemo
                            .Participant = mParticipant
                            .ServiceSite = mServiceSite
                            .IsClinicChange = True
                            .EBTHouseholdAccount = ebtHhAccount
                            .ShowDialog(Me)
                            ' Any result other than OK counts as failed communication, including
                            ' closing the dialog.
                            If Not .DialogResult = System.Windows.Forms.DialogResult.OK Then
                                '  If we cannot communicate with the EBT System than we will still allow the clinic change to go through in non EBT mode
                                'as the clinic locations do not need to be synched at this particular time
                                mEbtCommunicationFailed = True
                            End If
                            .Dispose()
                        End With
                        frmEBTHhDemo = Nothing

                    Else
                        mEbtCommunicationFailed = True

                    End If
                End If
            End If

            ' This flag is also true when it was set by an earlier run, because this method never
            ' resets it.
            If mEbtCommunicationFailed Then
                'Get transfer history for this participant
                Dim history As New WIC.Participant.XferHistoryListItems
                ' Transfer history is queried for today only, because both date bounds are
                ' Date.Today.
                history = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetXferHistory(
                    mParticipant.StateWicId, _
                    mParticipant.Member.LastName, _
                    mParticipant.Member.FirstName, _
                    mParticipant.Member.MiddleInitial, _
                    Date.Today, Date.Today)
                If Not history Is Nothing Then
                    history.Sort("EffectiveDate", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                    history.Sort("EffectiveTime", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                    Dim lastXfer As WIC.Participant.XferHistoryListItem
                    lastXfer = history(0)
                    ' XferFrom must hold at least one "/", or reading xferId(1) throws. For
                    ' example, "X/Y" splits into "X" and "Y", which are passed to XferParticipant
                    ' in that order.
                    Dim xferId() As String = lastXfer.XferFrom.Split("/")
                    WIC.ServiceAgents.Instance.ParticipantServicesAgent.XferParticipant(mParticipant.Member.StateWicId, xferId(0), xferId(1))
                    ' The participant is reloaded so the form reflects the state after
                    ' XferParticipant.
                    mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetParticipantWithAlerts(StateWICId)

                End If

            End If
            RefreshParticipantList("")
            ' The baseline copy is taken after all transfer adjustments, so the folder opens with
            ' no changes pending.
            mOriginalParticipant = DirectCast(mParticipant.Copy, WIC.Participant.Participant)
        Catch ex As Exception
            ' On any failure, the error is logged, the user is told, and the form is hidden before
            ' HandleException runs.
            WIC.Common.Logger.Write(ex.Message)
            MessageBox.Show("There was an error getting the Participant data.  Please call the help desk.", "Error Getting Participant Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.Hide()
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region
End Class
