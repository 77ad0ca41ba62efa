' Menu and toolbar click handlers for the participant folder form, each handing its action to a
' helper method of the form. Almost every handler shows the wait cursor, sends any exception to
' HandleException with a caption, and restores the default cursor in Finally, so a failed action
' never leaves the cursor stuck. Several handlers also refresh shared form state afterwards: they
' reload mParticipant through the participant services agent, re-snapshot mOriginalParticipant,
' refresh the participant list, or reload the food instrument history. The Closing handler relies
' on mOriginalParticipant to decide whether unsaved changes must be offered for saving before the
' form goes away.
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Windows.Participant.ContextMenu
Imports WIC.Windows.Participant
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTree
Imports WIC.Windows.FoodInstruments
Imports Infragistics.Win.UltraWinGrid
Imports WIC.Windows.Common
Imports WIC.MemoryMappedCache
Imports WIC.ServiceAgents
Imports WIC.LocalCache

Partial Public Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " Private Members "


#End Region

#Region " Designer-wired EventHandlers "

    ''' <summary>
    ''' Certifies from a VOC document and then resets the certification menu items and buttons to
    ''' match the certification that resulted, if any.
    ''' </summary>
    Private Sub miVocCertification_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miVocCertification.Click
        Cursor = Cursors.WaitCursor
        Try
            ' The Update level on the CertificationsWithFoodInstruments feature is required;
            ' without it only the message box in the Else branch runs and nothing is certified.
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.CertificationsWithFoodInstruments) Then
                CertifyFromVoc()

                ' CertifyFromVoc may be cancelled or may leave an invalid certification. That case
                ' falls to the Else branch, which re-enables VOC certification so the user can try
                ' again.
                If Not Participant.Certification Is Nothing AndAlso Participant.Certification.IsValid() Then
                    miVocCertification.Enabled = False
                    ' A certification backed by a VOC document gets the VOC risk factor
                    ' assignment; any other certification gets the regular one. Exactly one of the
                    ' two menu items ends up enabled.
                    If Participant.Certification.HasVocDocument = True Then
                        miAssignVOCRiskFactors.Enabled = True
                        miAssignRiskFactors.Enabled = False

                        ' The pending-proof flag is cleared only when it is set, so a member
                        ' without the flag is left untouched.
                        If (mParticipant.Member.PendingProofBenefitIssued = True) Then
                            mParticipant.Member.PendingProofBenefitIssued = False
                        End If

                        'DE1669
                        If WIC.LocalCache.BusinessRules.UsesBatchIssuance() Then
                            ' Under batch issuance, the household's batch issue resolution is
                            ' updated using the member's agency, clinic and household ids, which
                            ' are read from Participant after certification.
                            Dim batchSetter As New BenefitValidatorSp
                            batchSetter.UpdateBatchIssueResolution(Participant.Member.AgencyId,
                                                                   Participant.Member.ClinicId,
                                                                   Participant.Member.HouseholdId)
                        End If
                    Else
                        ' The non-VOC certification path enables regular risk factor assignment
                        ' and disables the VOC variant.
                        miAssignRiskFactors.Enabled = True
                        miAssignVOCRiskFactors.Enabled = False
                    End If
                    ' The risk factor button, removal of an incomplete certification and
                    ' reinstatement are set the same way whichever document path was taken.
                    btnAssignRiskFactors.Enabled = True
                    miRemoveIncompleteCert.Enabled = False
                    miReinstateTerminatedParticipant.Enabled = False
                    ' Regular certification is blocked only when the new certification starts
                    ' today. With any other start date, miCertification and tbbCertification keep
                    ' whatever state they already had.
                    If mParticipant.Certification.StartDate = Date.Today Then
                        miCertification.Enabled = False
                        tbbCertification.Enabled = False
                    End If
                Else
                    miVocCertification.Enabled = True
                End If
            Else
                ' The message text comes from the resource manager with "access" and "VOC
                ' Certification" as arguments, and the form's Text is the title.
                MsgBox(ResourceManager.GetString(5109D, "access", "VOC Certification"), MsgBoxStyle.Exclamation, Text)
            End If
        Catch ex As Exception
            ' Exceptions from certification or from the batch update end up here, so the menu
            ' states set above may be only partly updated.
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the management of peer counselor contacts for the participant loaded in the folder.
    ''' </summary>
    Private Sub miBreastfeedingPeerCounselorContacts_Click(sender As Object, e As System.EventArgs) _
    Handles miBreastfeedingPeerCounselorContacts.Click
        Cursor = Cursors.WaitCursor
        Try
            ManageBfPeerCounselorContacts()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The current mParticipant is passed explicitly to build the formula-limit notice, so the
    ''' notice reflects the participant as held in memory, including any unsaved edits.
    ''' </summary>
    Private Sub miGenerateNoticetoPBFMom_Click(sender As Object, e As System.EventArgs) Handles miGenerateNoticetoPBFMom.Click
        Cursor = Cursors.WaitCursor
        Try
            PrintNoticeForMotherOfInfantReceivingMoreThanMaxAmountOfFormula(mParticipant)
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' After the household change, in-memory state is rebuilt from the service so the form no
    ''' longer shows the old household id.
    ''' </summary>
    Private Sub miChangeHouseholdId_Click(sender As Object, e As System.EventArgs) Handles miChangeHouseholdId.Click
        Cursor = Cursors.WaitCursor
        Try
            ChangeHousehold()
            ' Refetching by StateWicId replaces mParticipant with the server's version, which
            ' drops any earlier in-memory edits to it.
            mParticipant = Instance.ParticipantServicesAgent().GetParticipant(mParticipant.StateWicId)
            ' The copy becomes the new baseline for change detection. The Closing handler only
            ' calls SaveChanges when this baseline exists.
            mOriginalParticipant = DirectCast(mParticipant.Copy(), WIC.Participant.Participant)

            ' The participant list and the food instrument history are refreshed so both show data
            ' under the new household.
            RefreshParticipantList("")
            LoadFIHistory()

            ' The demographics control is updated only when its tab is the selected one. Otherwise
            ' it keeps its previous participant until it is assigned again elsewhere.
            If upcDemographics.Tab.Index = mSelectedIndex Then
                ' These flags are cleared before the assignment below, so the control receives the
                ' new participant with all three set to False.
                CtlDemographics.mLoadedDemo1 = False
                CtlDemographics.mLoadedDemo2 = False
                CtlDemographics.mLoadedDemo3 = False

                CtlDemographics.Participant = mParticipant
            End If

            ' The header is rebuilt last, after mParticipant has been replaced, so it shows the
            ' reloaded participant.
            SetFormHeader()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shows the CPA-determined follow-up information for review. No participant state is reloaded
    ''' afterwards.
    ''' </summary>
    Private Sub miReviewCpaDeterminedFollowupInformation_Click(sender As Object, e As System.EventArgs) _
    Handles miReviewCpaDeterminedFollowupInformation.Click
        Cursor = Cursors.WaitCursor
        Try
            ReviewCpaFollowUpInfo()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Produces the pending termination notice. It does not change which menu items are enabled.
    ''' </summary>
    Private Sub miGeneratePendingTerminateNotice_Click(sender As Object, e As System.EventArgs) _
    Handles miGeneratePendingTerminateNotice.Click
        Cursor = Cursors.WaitCursor
        Try
            GeneratePendingTerminationNotice()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Termination runs through TerminateParticipant. Any menu refresh after it is up to that
    ''' method, because nothing is reloaded here.
    ''' </summary>
    Private Sub miManuallyTerminateParticipant_Click(sender As Object, e As System.EventArgs) _
    Handles miManuallyTerminateParticipant.Click
        Cursor = Cursors.WaitCursor
        Try
            TerminateParticipant()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Reinstatement runs through ReinstateParticipant, which miVocCertification_Click disables
    ''' once a valid certification exists.
    ''' </summary>
    Private Sub miReinstateTerminatedParticipant_Click(sender As Object, e As System.EventArgs) _
    Handles miReinstateTerminatedParticipant.Click
        Cursor = Cursors.WaitCursor
        Try
            ReinstateParticipant()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Produces the VOC document, then gives the demographics control a freshly fetched
    ''' participant.
    ''' </summary>
    Private Sub miProduceVocDocument_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles miProduceVocDocument.Click
        Cursor = Cursors.WaitCursor
        Try
            CreateVocDocument()
            ' Only the control receives the refetched participant. Unlike the household change,
            ' mParticipant and mOriginalParticipant are not replaced here.
            CtlDemographics.Participant = Instance.ParticipantServicesAgent().GetParticipant(mParticipant.StateWicId)
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Switches the folder to another member of the same household through
    ''' WorkWithAnotherHouseholdMember.
    ''' </summary>
    Private Sub miWorkWithAnotherHouseholdMember_Click( _
    ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miWorkWithAnotherHouseholdMember.Click
        Cursor = Cursors.WaitCursor
        Try
            WorkWithAnotherHouseholdMember()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens notes management, the same action as toolbar button index 3.
    ''' </summary>
    Private Sub miManageNotes_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles miManageNotes.Click

        Cursor = Cursors.WaitCursor
        Try
            ManageNotes()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Opens household alerts management, the same action as toolbar button index 2.
    ''' </summary>
    Private Sub miManageAlerts_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles miManageAlerts.Click

        Cursor = Cursors.WaitCursor
        Try
            ManageHouseholdAlerts()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Prints the participant summary, the same action as toolbar button index 6.
    ''' </summary>
    Private Sub miPrintParticipantSummary_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles miPrintParticipantSummary.Click

        Cursor = Cursors.WaitCursor
        Try
            PrintParticipantSummary()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' No wait cursor is set here, because Close raises the Closing event and
    ''' frmParticipantFolder_Closing manages the cursor and the save prompt.
    ''' </summary>
    Private Sub miCloseParticipantFolder_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles miCloseParticipantFolder.Click

        Try
            Close()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        End Try

    End Sub
    ''' <summary>
    ''' After issuing checks, both the participant list and the food instrument history are
    ''' refreshed. The toolbar's issue button reloads only the history.
    ''' </summary>
    Private Sub miIssueChecks_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles miIssueChecks.Click

        Cursor = Cursors.WaitCursor
        Try
            IssueChecks()
            RefreshParticipantList("")
            LoadFIHistory()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Voiding does not reload the food instrument history here, so the history grid keeps its
    ''' current rows until something else reloads it.
    ''' </summary>
    Private Sub miVoidChecks_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles miVoidChecks.Click
        Cursor = Cursors.WaitCursor
        Try
            VoidChecks()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' As with voiding, the history is not reloaded after checks are marked lost or stolen.
    ''' </summary>
    Private Sub miMarkChecksAsLostStolen_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles miMarkChecksAsLostStolen.Click
        Cursor = Cursors.WaitCursor
        Try
            MarkChecksLostStolen()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Reprinting for a custody change does not reload the history in this handler.
    ''' </summary>
    Private Sub miReprintChecksForCustodyChange_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles miReprintChecksForCustodyChange.Click
        Cursor = Cursors.WaitCursor
        Try
            ReprintChecksCustodyChange()

        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Adding or replacing a set of checks reloads the history so the new set appears.
    ''' </summary>
    Private Sub miAddReplaceSetOfChecks_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles miAddReplaceSetOfChecks.Click
        Cursor = Cursors.WaitCursor
        Try
            AddReplaceSetOfChecks()
            LoadFIHistory()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Adding an EBT set reloads the history afterwards, as the replace-set handler does.
    ''' </summary>
    Private Sub miAddEBTSet_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles miAddEBTSet.Click
        Cursor = Cursors.WaitCursor
        Try
            AddEBTSet()
            LoadFIHistory()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Shows breastfeeding item issuance history. No state is changed.
    ''' </summary>
    Private Sub miItemIssuanceHistory_Click( _
  ByVal sender As Object, _
  ByVal e As System.EventArgs) Handles miItemIssuanceHistory.Click
        Cursor = Cursors.WaitCursor
        Try
            ShowBreastfeedingIssuanceHistory()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Issues breastfeeding items. The item history is not refreshed here.
    ''' </summary>
    Private Sub miIssueBreastfeedingItems_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles miIssueBreastfeedingItems.Click
        Cursor = Cursors.WaitCursor
        Try
            IssueBreastfeedingItems()

        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Scans a document for the participant.
    ''' </summary>
    Private Sub miScanDocument_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles miScanDocument.Click
        Cursor = Cursors.WaitCursor
        Try
            ScanDocument()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Lists scanned documents.
    ''' </summary>
    Private Sub miViewScannedDocuments_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles miViewScannedDocuments.Click

        Cursor = Cursors.WaitCursor
        Try
            ViewScannedDocuments()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Buttons are matched by their position in tbCommon.Buttons. Reordering or inserting buttons
    ''' changes which action runs, and any index outside 0 to 2, including -1 for a button that is
    ''' not found, does nothing.
    ''' </summary>
    Private Sub tbCommon_ButtonClick( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) _
    Handles tbCommon.ButtonClick

        Cursor = Cursors.WaitCursor

        Try
            Select Case tbCommon.Buttons.IndexOf(e.Button)
                Case 0
                    ' Search
                    Search()

                Case 1
                    ' Manage Waiting List
                    ManageWaitingList()

                Case 2
                    ' View System Outputs
                    ViewSystemOutputs()
            End Select
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Buttons are matched by position 0 to 8, so the order of tbParticipantFolder.Buttons must
    ''' match these cases. Unmatched indexes do nothing.
    ''' </summary>
    Private Sub tbParticipantFolder_ButtonClick( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) _
    Handles tbParticipantFolder.ButtonClick

        Cursor = Cursors.WaitCursor

        Try
            Select Case tbParticipantFolder.Buttons.IndexOf(e.Button)
                Case 0
                    ToggleOnSite()
                Case 1
                    ScheduleAppointment()
                Case 2
                    ManageHouseholdAlerts()
                Case 3
                    ManageNotes()
                Case 4
                    Certify()
                ' Unlike miIssueChecks_Click, this path reloads the food instrument history but
                ' not the participant list.
                Case 5
                    IssueChecks()
                    LoadFIHistory()
                Case 6
                    PrintParticipantSummary()
                Case 7
                    StartMidCertificationAssessment()
                ' Close raises Closing, so the save prompt also applies to this button.
                Case 8
                    Close()
            End Select
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Closes the main window of the ParticipantList process and then disposes this form.
    ''' </summary>
    Private Sub miExit_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles miExit.Click

        Cursor = Cursors.WaitCursor

        Try

            ' Processes are looked up by the name "ParticipantList". An empty array means none was
            ' found.
            Dim prcs As Process() = WIC.Common.Utilities.GetProcessesByName("ParticipantList")

            If prcs.Length > 0 Then
                Dim Proc As Process

                ' Only the first process whose main window has a non-blank title gets the close
                ' request. CloseMainWindow asks that window to close, Close releases this Process
                ' object, and Exit For stops the loop.
                For Each Proc In prcs
                    If Proc.MainWindowTitle.Trim.Length > 0 Then
                        Proc.CloseMainWindow()
                        Proc.Close()
                        Exit For
                    End If
                Next

                ' Dispose runs only when at least one matching process was found. With none found,
                ' the handler has no effect.
                Dispose()

            End If
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub miWaitingList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miWaitingList.Click
        Cursor = Cursors.WaitCursor
        Try
            ManageWaitingList()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Each dialog is a new modal instance, disposed once ShowDialog returns.
    ''' </summary>
    Private Sub miDocuments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDocuments.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim documentsForm As New frmGenerateDocuments
            documentsForm.ShowDialog()
            documentsForm.Dispose()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The labels and reports handlers pass the form's Text to HandleException instead of
    ''' MessageBoxCaption.
    ''' </summary>
    Private Sub miLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miLabels.Click
        Dim labelForm As New frmGenerateLabels
        Cursor = Cursors.WaitCursor
        Try
            labelForm.ShowDialog()
            labelForm.Dispose()
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miReports.Click
        Cursor = Cursors.WaitCursor
        Try
            ' In state office mode the state office report list is shown; every other mode gets
            ' the general reports form.
            If Utilities.ApplicationMode = Utilities.ApplicationModeType.StateOffice Then

                Dim frmReports As New frmStateOfficeReportList
                frmReports.ShowDialog()
                frmReports.Dispose()

            Else
                Dim reportsForm As New frmGenerateReports
                reportsForm.ShowDialog()
                reportsForm.Dispose()
            End If

        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The clear-onsite, password, clinic, printer and unlock handlers share the form's
    ''' mBrokenRules and mResourceManager with their helpers.
    ''' </summary>
    Private Sub miClearOnsiteList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miClearOnsiteList.Click
        Cursor = Cursors.WaitCursor
        Try
            ClearOnsiteList_Click(mBrokenRules, mResourceManager)
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' After the password change, a new session state is pushed through the application state
    ''' manager so the welcome status bar message is rebuilt.
    ''' </summary>
    Private Sub miChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miChangePassword.Click
        Cursor = Cursors.WaitCursor
        Try
            ChangePassword_Click(mBrokenRules, mResourceManager)

            ' Recreate the welcome status bar message to indicate the new password has taken effect.
            Dim authenticator As New WIC.Shared.Security.AuthenticationManager()
            ' Nothing is passed for participant list state, so only the session state arguments
            ' carry new data.
            Dim participantListArgs As WIC.Messages.AppStateListener.ParticipantListStateEventArgs = Nothing

            ' Roles and Location come from the thread's current principal cast to IStaffMember. If
            ' the principal does not implement it, the cast throws and HandleException reports it.
            mListener.ApplicationStateManager.ChangeState(participantListArgs, New WIC.Messages.AppStateListener.SessionStateEventArgs( _
            authenticator.CurrentUser, _
            CType(System.Threading.Thread.CurrentPrincipal, WIC.Security.IStaffMember).Roles, _
            CType(System.Threading.Thread.CurrentPrincipal, WIC.Security.IStaffMember).Location))
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens clinic selection, passing True as the extra third argument that only this helper call
    ''' takes.
    ''' </summary>
    Private Sub miSelectClinic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSelectClinic.Click
        Cursor = Cursors.WaitCursor
        Try
            SelectClinic_Click(mBrokenRules, mResourceManager, True)

        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miSetDefaultPrinters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSetDefaultPrinters.Click
        Cursor = Cursors.WaitCursor
        Try
            SelectPrinters_Click(mBrokenRules, mResourceManager)
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shows the about box modally and releases it afterwards.
    ''' </summary>
    Private Sub miAboutWic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAboutWic.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim aboutWicForm As New frmAbout
            aboutWicForm.ShowDialog()
            aboutWicForm.Dispose()
            aboutWicForm = Nothing
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Unlocks a locked household through the shared helper.
    ''' </summary>
    Private Sub miUnlockLockedHousehold_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miUnlockLockedHousehold.Click
        Cursor = Cursors.WaitCursor
        Try
            UnlockLockedHousehold_Click(mBrokenRules, mResourceManager)
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens participant search, the same action as tbCommon button index 0.
    ''' </summary>
    Private Sub miParticipantSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miParticipantSearch.Click
        Cursor = Cursors.WaitCursor
        Try
            Search()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Offers to save changes before the folder closes, but only when a participant baseline exists
    ''' in mOriginalParticipant.
    ''' </summary>
    Private Sub frmParticipantFolder_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Cursor = Cursors.WaitCursor
        Try
            If mOriginalParticipant IsNot Nothing Then
                ' e.Cancel is passed to SaveChanges. Dispose and Search run only when SaveChanges
                ' returns True, so a False result leaves the form as it is.
                If SaveChanges(False, True, e.Cancel) Then
                    ' Close the current form
                    Dispose()
                    ' Search is called after Dispose so the search screen follows the closed
                    ' folder.
                    Search()
                End If
            End If
        Catch ex As Exception
            ' Any exception cancels the close, which keeps the form and its unsaved data open
            ' while the error is shown.
            e.Cancel = True
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

#End Region

End Class
