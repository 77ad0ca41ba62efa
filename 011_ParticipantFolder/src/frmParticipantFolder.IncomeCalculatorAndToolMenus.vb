' Runs the participant folder's income calculator, builds the adjunctive eligibility text from the
' latest income screening, and handles the folder's tool, help, EBT and inventory menus. Most
' handlers follow the same pattern: they check the current staff member's permission, open a modal
' dialog, and then refresh the folder. The shared state is mParticipant, which the handlers read
' and replace with objects the participant service agent returns; after replacing it they reset
' the affected menu items. The form cursor is set to wait while work runs and is usually restored
' in a Finally block.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.Windows.Utilities
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.FoodInstruments
Imports WIC.Inventory
Imports WIC.Participant
Imports WIC.Security
Imports WIC.[Shared].Security
Imports WIC.Utilities
Imports WIC.Windows.Inventory
Imports WIC.Windows.Participant
Imports Infragistics.Win.UltraWinTree

Partial Public Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Member Declarations"

#End Region 'Member Declarations

#Region "Properties and Methods"

    ''' <summary>
    ''' Builds the adjunctive eligibility text by giving ctlIncomeHistory this participant's member
    ''' and only the income contacts from the most recent screening date; the control computes the
    ''' string itself. For example, contacts screened on days 10, 10 and 4 are sorted to 10, 10, 4,
    ''' so recentDate is 10, the first two are kept and the loop stops at 4.
    ''' </summary>
    Private Function GetAdjunctiveEligibilityString() As String

        Me.Cursor = Cursors.WaitCursor
        Dim householdMembers As New WIC.Participant.Members
        Dim recentIncomeContacts As New WIC.Participant.IncomeContacts
        Dim incomeContactsCol As WIC.Participant.IncomeContacts
        Try
            ' The member collection holds only the current participant's member, not the rest of
            ' the household.
            householdMembers.Add(WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetMember(mParticipant.StateWicId))
            incomeContactsCol = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetMemberIncomeContacts(mParticipant.StateWicId)
            If Not incomeContactsCol Is Nothing Then
                ' The descending sort puts the newest screening first, so item 0 supplies the date
                ' to match and the loop can stop at the first older contact.
                incomeContactsCol.Sort("ScreenDate", SortDirection.DESC)
                Dim recentDate As Date = incomeContactsCol(0).ScreenDate
                For Each ic As WIC.Participant.IncomeContact In incomeContactsCol
                    If ic.ScreenDate <> recentDate Then
                        Exit For
                    Else
                        recentIncomeContacts.Add(ic)
                    End If
                Next ic

            End If

            ' Both properties are set before the call because the control's
            ' GetAdjunctiveEligibilityString works from these two collections.
            ctlIncomeHistory.HouseholdMembers = householdMembers
            ctlIncomeHistory.IncomeContacts = recentIncomeContacts
            Return ctlIncomeHistory.GetAdjunctiveEligibilityString()

        Catch ex As Exception
            Throw ex
        Finally
            ' The Finally block restores the cursor whether the string was returned or an
            ' exception was rethrown.
            Me.Cursor = Cursors.Default
            householdMembers = Nothing
            incomeContactsCol = Nothing
            recentIncomeContacts = Nothing
        End Try

    End Function
#End Region

#Region "Methods"

    ''' <summary>
    ''' Opens the income calculator for a newly created income contact. If the applicant is marked
    ''' ineligible, it terminates or flags the current certification and then terminates the other
    ''' active household members in the same way. Otherwise it records the income staff task and
    ''' reloads the previous income contact.
    ''' </summary>
    Private Sub umeIncomeCalculator_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles umeIncomeCalculator.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ic As New WIC.Participant.IncomeContact

        Dim incomeCalculator As New frmIncomeCalculator

        Try

            ' Write access to the certification function is required. Without it, resource message
            ' 5001 is shown with #MSG# replaced by the no-permission text, and nothing is created.
            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.WriteOnly, _
                                                                       FeatureTypeEnum.CertificationFunction) Then
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", NoPermissionText), MsgBoxStyle.Exclamation, _
               MessageBoxCaption)
                Exit Sub
            End If

            ' The service agent creates the income contact that the calculator edits for this
            ' participant.
            ic = WIC.ServiceAgents.Instance.ParticipantServicesAgent.CreateIncomeContact(mParticipant.StateWicId)

            incomeCalculator.CurrentIncomeContact = ic
            ' The calculator receives the result of Household.Copy. The folder's own household is
            ' replaced only after OK, and only when the size changed.
            incomeCalculator.Household = CType(mParticipant.Household.Copy, WIC.Participant.Household)
            incomeCalculator.Member = mParticipant.Member


            If incomeCalculator.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' The edited household is saved only when its size differs. The household returned
                ' by SaveHousehold then replaces the one held in mParticipant.
                If mParticipant.Household.HouseholdSize <> incomeCalculator.Household.HouseholdSize Then
                    mParticipant.Household = incomeCalculator.Household
                    mParticipant.Household = WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveHousehold(mParticipant.Household)
                End If

                If incomeCalculator.MarkedApplicantIneligible Then

                    ' Terminating needs a certification and a member who is not already
                    ' terminated. If either condition fails, only the household loop below runs.
                    If Not mParticipant.Certification Is Nothing AndAlso Not mParticipant.Member.IsTerminated _
                Then
                        mParticipant.Member.CertificationId = mParticipant.Certification.CertificationId
                        ' A valid certification is terminated today with reason code "8". An
                        ' invalid one with no end date gets an ineligible date of today and reason
                        ' "3". An invalid one that has an end date is saved without either change.
                        If mParticipant.Certification.IsValid Then
                            mParticipant.Certification.TerminationDate = Date.Today.Date
                            mParticipant.Certification.TerminationReasonCode = "8"
                            mParticipant.Member.IsTerminated = True
                            mParticipant.Member.TerminatedDate = Date.Today.Date
                            mParticipant.Member.HasValidCertification = False
                        Else
                            If Not mParticipant.Certification.IsValid AndAlso _
                            mParticipant.Certification.EndDate = Nothing Then
                                mParticipant.Certification.IneligibleDate = Date.Today.Date
                                mParticipant.Certification.IneligibleReasonCode = "3"
                            End If
                        End If

                        ' The participant returned by SaveParticipant replaces mParticipant, so
                        ' the menu checks below read the saved state.
                        mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(mParticipant)

                        If Not mParticipant.Certification Is Nothing Then

                            ' Reinstate is enabled only when a termination date is set and the
                            ' certification's end date is today or later. For example, a
                            ' certification terminated today that ends next month enables it.
                            If Not mParticipant.Certification.TerminationDate = Nothing And _
                                            mParticipant.Certification.EndDate >= Date.Today Then

                                miReinstateTerminatedParticipant.Enabled = True
                            Else

                                miReinstateTerminatedParticipant.Enabled = False
                            End If

                        End If

                        ' The manual termination menu follows IsValidCertification, which is
                        ' evaluated after the save.
                        If IsValidCertification() Then
                            miManuallyTerminateParticipant.Enabled = True
                        Else
                            miManuallyTerminateParticipant.Enabled = False
                        End If

                    End If

                    'Update Household Member 
                    'Household Members may have incomes greater than the federal guidelines after an increase in household size due to
                    'income calculator. In this case, the rest of the household members should be terminated in the same way as the head of the
                    'household because they will have a common federal guideline chart.
                    Dim householdMembers As WIC.Participant.Members = _
                        WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetHouseholdMembers(mParticipant.Household.HouseholdId)

                    ' The head of the household is in this list as well, so a household of one
                    ' skips the loop. Members with the same State WIC ID are skipped inside the
                    ' loop.
                    If householdMembers.Count > 1 Then
                        For Each householdMember As WIC.Participant.Member In householdMembers
                            Dim tempParticipant As New WIC.Participant.Participant
                            ' if the member has a different State Wic Id
                            If mParticipant.StateWicId <> householdMember.StateWicId Then
                                ' Any exception for one member is swallowed, so the remaining
                                ' members are still processed.
                                Try
                                    tempParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(householdMember.StateWicId)
                                    tempParticipant.Member = householdMember

                                    ' Only members with a certification ID above zero who are not
                                    ' yet terminated are changed. They get the same termination
                                    ' date, reason and flags as the head of the household.
                                    If tempParticipant.Member.CertificationId > 0 AndAlso Not tempParticipant.Member.IsTerminated Then
                                        tempParticipant.Certification = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetCertification(tempParticipant.Member.CertificationId)
                                        tempParticipant.Member.CertificationId = tempParticipant.Certification.CertificationId
                                        tempParticipant.Certification.TerminationDate = Date.Today.Date
                                        tempParticipant.Certification.TerminationReasonCode = "8"
                                        tempParticipant.Member.IsTerminated = True
                                        tempParticipant.Member.TerminatedDate = Date.Today.Date
                                        tempParticipant.Member.HasValidCertification = False
                                        WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(tempParticipant)
                                    End If

                                Catch ex As Exception
                                    'No participant with the state_wic_id exists in the database.

                                End Try
                            End If
                        Next
                    End If
                    householdMembers = Nothing

                Else
                    ' When the applicant stays eligible, one IncomeRecorded staff task is logged,
                    ' the previous income contact is reloaded and the button tooltip is reset.
                    WIC.ServiceAgents.Instance.SystemServicesAgent.RecordStaffTask(StaffTask.IncomeRecorded, 1)
                    LoadPreviousIncomeContact()
                    ToolTip1.SetToolTip(umeIncomeCalculator, "Income Calculator")
                End If

            End If


        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
            ' The calculator dialog is disposed on every path, including the permission exit,
            ' because Exit Sub inside Try still runs Finally.
            incomeCalculator.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Refreshes the status bar date and time on each timer tick. DebuggerStepThrough keeps the
    ''' debugger from stepping into this handler every tick.
    ''' </summary>
    <DebuggerStepThrough()> _
    Private Sub ParticipantFolderTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ParticipantFolderTimer.Tick
        sbpCurrentDateTime.Text = DateTime.Now.ToShortDateString() & "  " & DateTime.Now.ToShortTimeString()
    End Sub

    ''' <summary>
    ''' Records which help area applies to the selected tab. Tab names other than these two leave
    ''' the current code unchanged.
    ''' </summary>
    Private Sub CtlHtWtBlood_TabSelected(ByVal tabname As String) Handles CtlHtWtBlood.TabSelected
        ' Set the current area of focus (for the help screens)
        If tabname = "Height/Weight" Then
            mCurrentApplicationAreaCode = "2"
        ElseIf tabname = "Blood" Then
            mCurrentApplicationAreaCode = "3"
        End If
    End Sub

    ''' <summary>
    ''' Saves the folder when the height, weight and blood control finishes an edit or add, then
    ''' recolors the tabs, because the saved data can change their colors.
    ''' </summary>
    Private Sub CtlHtWtBlooD_DoneWithEditOrAdd() Handles CtlHtWtBlood.DoneWithEditOrAdd
        SaveChanges(False, False, False)
        SetTabColors()
    End Sub

    ''' <summary>
    ''' Deletes the incomplete certification attempt after a permission check and a confirmation
    ''' whose default button is No. The service signals failure by returning a participant with no
    ''' State WIC ID.
    ''' </summary>
    Private Sub miRemoveIncompleteCert_Click(ByVal sender As Object, ByVal e As EventArgs) _
Handles miRemoveIncompleteCert.Click
        Dim updatedParticipant As WIC.Participant.Participant
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.WriteOnly, _
                                                                       FeatureTypeEnum.RemoveIncompleteCertification) _
                Then
                If MsgBox( _
    "The current certification attempt will be removed for the participant along with all of its related " & _
    "information.  This information cannot be recovered after it has been removed.   Do you wish to continue?", _
    MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, MessageBoxCaption) = MsgBoxResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor
                    updatedParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent.DeleteIncompleteCert( _
                    mParticipant.StateWicId)

                    If Not updatedParticipant.StateWicId Is Nothing Then

                        mParticipant = updatedParticipant
                        ' The original snapshot is rebuilt from the updated participant, so both
                        ' references start from the same state after the deletion.
                        mOriginalParticipant = CType(mParticipant.Copy, WIC.Participant.Participant)

                        mParticipant.Member.DeletingIncompleteCert = False
                        RemovedIncompleteCert = True

                    Else
                        ' RemovedIncompleteCert records whether the deletion succeeded; it is set
                        ' false on refusal and on failure.
                        RemovedIncompleteCert = False
                        MsgBox( _
                    "Incomplete Certification was not removed. Certification must have been started today.", _
                    MsgBoxStyle.OkOnly, MessageBoxCaption)
                    End If
                End If
            Else
                RemovedIncompleteCert = False
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", RemoveIncompleteCertMessage), _
                    MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally

            ' The controls and menus are refreshed on every path, including when the user answers
            ' No. The nested Try reports a refresh failure instead of letting it escape the
            ' Finally block.
            Try
                SetParticipantOnControls()
                SetMenuItemRemoveIncompleteCert()
                SetMenuItemsAfterRemoveIncompleteCertification()
                Me.Cursor = Cursors.Default
            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Opens the manufacturer maintenance form in Manufacturer mode. The next three handlers are
    ''' identical except for the FormMode value they pass.
    ''' </summary>
    Private Sub miManufacturerList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles miManufacturerList.Click
        Dim frmManufacturer As New frmManufacturer
        Dim selectedManufacturerType As ManufacturerTypeEnum

        Me.Cursor = Cursors.WaitCursor

        Try

            selectedManufacturerType = ManufacturerTypeEnum.Manufacturer
            frmManufacturer.FormMode = selectedManufacturerType
            frmManufacturer.ShowDialog()

        Catch ex As Exception

            Throw ex
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the same maintenance form in Brand mode.
    ''' </summary>
    Private Sub miManufacturerBrandList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles miManufacturerBrandList.Click
        Dim frmManufacturer As New frmManufacturer
        Dim selectedManufacturerType As ManufacturerTypeEnum

        Me.Cursor = Cursors.WaitCursor

        Try

            selectedManufacturerType = ManufacturerTypeEnum.Brand
            frmManufacturer.FormMode = selectedManufacturerType
            frmManufacturer.ShowDialog()

        Catch ex As Exception

            Throw ex
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the same maintenance form in Type mode.
    ''' </summary>
    Private Sub miBrandType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles miBrandType.Click
        Dim frmManufacturer As New frmManufacturer
        Dim selectedManufacturerType As ManufacturerTypeEnum

        Me.Cursor = Cursors.WaitCursor

        Try

            selectedManufacturerType = ManufacturerTypeEnum.Type
            frmManufacturer.FormMode = selectedManufacturerType
            frmManufacturer.ShowDialog()

        Catch ex As Exception

            Throw ex
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the same maintenance form in Product mode.
    ''' </summary>
    Private Sub miProductList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles miProductList.Click
        Dim frmManufacturer As New frmManufacturer
        Dim selectedManufacturerType As ManufacturerTypeEnum

        Me.Cursor = Cursors.WaitCursor

        Try

            selectedManufacturerType = ManufacturerTypeEnum.Product
            frmManufacturer.FormMode = selectedManufacturerType
            frmManufacturer.ShowDialog()

        Catch ex As Exception

            Throw ex
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the breastfeeding inventory reports as a modal dialog.
    ''' </summary>
    Private Sub miBFInventoryReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles miBFInventoryReports.Click
        Dim frmBreastfeedingInventoryReports As New frmBreastfeedingInventoryReports
        Me.Cursor = Cursors.WaitCursor

        Try

            frmBreastfeedingInventoryReports.ShowDialog()
        Catch ex As Exception

            Throw ex
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Lazy-loads a food instrument node. When its first child is the "Place Holder" node, the
    ''' items are fetched for the FoodInstrumentID of the FIHistoryItem in the node's Tag and handed
    ''' back through the ByRef parameter. Nodes that were already loaded leave the parameter
    ''' unchanged.
    ''' </summary>
    Private Sub CtlFIHistory_FIHistoryTV_BeforeExpand(ByVal sender As Object, ByVal e As CancelableNodeEventArgs, ByRef FoodInstrumentItems As WIC.FoodInstruments.FoodInstrumentItems) _
     Handles CtlFIHistory.FIHistoryTV_BeforeExpand
        Try
            If e.TreeNode.Nodes.Count > 0 Then
                If e.TreeNode.Nodes(0).Text = "Place Holder" Then
                    ' The node Tag must hold an FIHistoryItem for this CType to succeed; mIsEBT is
                    ' passed through to the service to select the kind of lookup.
                    FoodInstrumentItems = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentItemsWithLinkedItems(CType(e.TreeNode.Tag, WIC.FoodInstruments.FIHistoryItem).FoodInstrumentID, mIsEBT)
                End If
            End If

        Catch ex As Exception

            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub utcParticipantFolder_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
        Handles utcParticipantFolder.Paint

        ' Tab colors are recalculated on every repaint of the tab control.
        SetTabColors()

    End Sub

    Private Sub miHelpOnScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles miHelpOnScreen.Click
        ' Sends an F1 keystroke so that the focused control's context help opens.
        SendKeys.Send("{F1}")
    End Sub

    Private Sub miWicHelpTopics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles miWicHelpTopics.Click
        ' Opens the help file at the namespace configured on HelpProvider1.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    ''' <summary>
    ''' When a certification exists, only its ResolveHighRisk value decides the result. For example,
    ''' "0" with a high-risk member returns False. The member's own flag is used on its own only
    ''' when there is no certification.
    ''' </summary>
    Private Function IsHighRisk(ByVal participantToCheck As WIC.Participant.Participant) As Boolean
        'A Participant is considered highrisk  if
        '(a) : ResolveHighRisk flag on Certification is '2'(selected Yes)
        '(b) : Certification.ResolveHighRisk flag is '1'(selected Yes) and Member is high risk.

        Dim isHighRiskParticipant As Boolean = False

        If Not participantToCheck.Certification Is Nothing Then

            If participantToCheck.Certification.ResolveHighRisk = "2" Then
                Return True
            ElseIf participantToCheck.Certification.ResolveHighRisk = "1" AndAlso Not participantToCheck.Member Is Nothing AndAlso participantToCheck.Member.IsHighRisk = True Then
                Return True
            End If
        ElseIf Not participantToCheck.Member Is Nothing AndAlso participantToCheck.Member.IsHighRisk = True Then
            Return True
        End If


        ' This variable is never changed, so reaching this line always returns False.
        Return isHighRiskParticipant

    End Function

    ''' <summary>
    ''' Opens the EBT food adjustment wizard for staff with write access. A breastfed infant whose
    ''' amount code is found in "1235" must have had breastfeeding verified today; otherwise the
    ''' folder switches to the health tab and raises a verification warning.
    ''' </summary>
    Private Sub miFoodAdjustmentWizard_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles miFoodAdjustmentWizard.Click
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.WriteOnly, FeatureTypeEnum.EBTFoodAdjustmentWizard) Then

                If mParticipant.Member.WicStatusCode = _
WIC.Common.Enums.WicStatusCode.Infant AndAlso _
mParticipant.Child.IsCurrentlyBreastfed AndAlso _
"1235".Contains(Participant.Child.AmountBreastfeedingCode.PadLeft(1, "X"c)) Then
                    ' The exception thrown here is handled by the Catch below, so the wizard never
                    ' opens until the verification date is today.
                    If mParticipant.Child.BfVerifiedDate.Date <> Date.Today Then
                        utcParticipantFolder.SelectedTab = upcHealthInformation.Tab
                        mBrokenRules.Clear()
                        ' The warning is tied to the breastfeeding verification date control
                        ' through its Tag, so the broken rule points the user at that field.
                        mBrokenRules.Add(Rule.LevelTypeEnum.Warning, "Please verify the Breastfeeding Amount.", "", CtlHealthInformation.uccDateBreastfeedingVerified.Tag)
                        Throw New FormVerificationException(mBrokenRules)
                    End If
                End If

                Dim foodAdjustmentWizard As New frmEBTFoodAdjWiz(mParticipant)

                If foodAdjustmentWizard.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                    ' After OK, the food prescriptions are reloaded with both date arguments set
                    ' to Date.MinValue and pushed to the prescription control.
                    mParticipant.FoodPrescriptions = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodPrescriptions(mParticipant.StateWicId, Date.MinValue, Date.MinValue)
                    CtlFoodPrescription.Participant = mParticipant

                End If
                ' The food instrument history is reloaded whether the wizard returned OK or was
                ' cancelled.
                LoadFIHistory()
                foodAdjustmentWizard.Dispose()

            Else
                ' Permission refusal inserts resource message 5033 into the 5001 template, as the
                ' EBT handlers below also do.
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", _
                mResourceManager.GetString(5033)), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If

        Catch ex As Exception

            HandleException(ex, MessageBoxCaption)

        End Try
    End Sub

    Private Sub miPrintEBTAcctBal_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles miPrintEBTAcctBal.Click

        Try
            ' The account balance report needs only read access to the EBT account balance
            ' feature.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.EBTAccountBalance) Then

                Dim frmEBTGenerateAccountBalanceReport As New frmEBTGenerateAccountBalanceReport
                frmEBTGenerateAccountBalanceReport.Participant = mParticipant
                frmEBTGenerateAccountBalanceReport.ShowDialog()
                frmEBTGenerateAccountBalanceReport.Dispose()
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", _
                  mResourceManager.GetString(5033)), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If

        Catch ex As Exception

            HandleException(ex, MessageBoxCaption)

        End Try
    End Sub

    Private Sub miEBTCardHist_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles miEBTCardHist.Click

        Try
            ' Card history uses the same read-level check as the balance report.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.EBTAccountBalance) Then
                Dim frmEBTCardHistory As New frmEBTCardHistory

                Me.Cursor = Cursors.WaitCursor
                frmEBTCardHistory.Participant = Participant
                frmEBTCardHistory.ShowDialog()
                Me.Cursor = Cursors.Default
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", _
                  mResourceManager.GetString(5033)), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try
    End Sub

    Private Sub miEBTTransHist_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles miEBTTransHist.Click

        Try
            ' Transaction history requires Update access on the account balance feature, which is
            ' stricter than the read access the two previous handlers need.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.EBTAccountBalance) Then
                Dim frmEBTTransactionHistory As New frmEBTTransactionHistory(Participant)

                Me.Cursor = Cursors.WaitCursor
                frmEBTTransactionHistory.ShowDialog()
                Me.Cursor = Cursors.Default
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", _
                  mResourceManager.GetString(5033)), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try
    End Sub

    ''' <summary>
    ''' Before this form is disposed, asks the first ParticipantList process that has a visible main
    ''' window title to close its window. Close then releases this process object's handle without
    ''' ending the process.
    ''' </summary>
    Private Sub tbExit_ButtonClick(ByVal sender As Object, _
    ByVal e As ToolBarButtonClickEventArgs) _
    Handles tbExit.ButtonClick
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Get the array of  processes.
            Dim allParticipantListProcesses As Process() = WIC.Common.Utilities.GetProcessesByName("ParticipantList")
            If allParticipantListProcesses.Length > 0 Then
                Dim singleProcess As Process
                For Each singleProcess In allParticipantListProcesses
                    ' Processes with a blank title are skipped, and only one process is asked to
                    ' close.
                    If singleProcess.MainWindowTitle.Trim().Length > 0 Then
                        singleProcess.CloseMainWindow()
                        singleProcess.Close()
                        Exit For
                    End If
                Next singleProcess
            End If
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' When the VENA contacts control reports a change, the folder takes a copy of that control's
    ''' participant and recolors the tabs. Senders other than this control are ignored.
    ''' </summary>
    Private Sub ctlParentControlBase_RefreshParent(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles CtlVenaContacts.RefreshParent
        Try
            Me.Cursor = Cursors.WaitCursor
            If Not sender Is Nothing Then
                If sender Is CtlVenaContacts AndAlso Not CtlVenaContacts.Participant Is Nothing Then
                    Me.Participant = CType(CtlVenaContacts.Participant.Copy, WIC.Participant.Participant)
                    ' This means a VENA contact has been added or deleted, which has an effect on the tab colors,
                    ' so reset them
                    SetTabColors()
                End If
            End If

        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Child forms that request an update cause the pregnant and breastfeeding mom menu state to be
    ''' recalculated.
    ''' </summary>
    Public Overrides Sub HandleRequestFromChild()
        SetPbfMomMenuEnabledState()

    End Sub

    ''' <summary>
    ''' Starts the mid-certification assessment, with the wait cursor shown and errors reported
    ''' through HandleException.
    ''' </summary>
    Private Sub miMidCertificationAssessment_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles miMidCertificationAssessment.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            StartMidCertificationAssessment()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Removes the mid-certification assessment, with the same cursor and error handling.
    ''' </summary>
    Private Sub miRemoveMidCert_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles miRemoveMidCert.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            RemoveMidCertificationAssessment()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Applies the chosen back color only when the loaded session settings report that the session
    ''' is not online. The settings object returned by Load replaces the one created on the line
    ''' above.
    ''' </summary>
    Private Sub MIMETOBackColorSelected(ByVal pNewColor As System.Drawing.Color) Handles mMIMETOPreferences.MIMETOBackColorSelected
        Dim ss As New WIC.Common.SessionSettings
        ss = WIC.Common.SessionSettings.Load()
        If ss.IsOnLine = False Then
            Me.BackColor = pNewColor
        End If


    End Sub

    ''' <summary>
    ''' Forwards preference log text to the shared logger.
    ''' </summary>
    Private Sub mMIMETOPreferences_Log(ByVal sLog As String) Handles mMIMETOPreferences.Log
        WIC.Common.Logger.Write(sLog)
    End Sub

    Private Sub CtlHealthInformation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtlHealthInformation.Load
    End Sub

#End Region 'Methods

End Class
