' Handles the OK, Cancel, Copy and Add buttons of the income calculator dialog, which edits the
' income line items and adjunctive eligibility of an income contact. Copy and Add rebuild the
' income list bound to dgCurrentIncome, recompute the monthly total and rewrite the current
' contact's node in the CtlIncomeHistory tree. OK reads that grid back, rebuilds the contact's
' adjunctive items, compares the label's monthly total with the fiscal-year income limit for the
' household size, and saves through ParticipantServicesAgent. OK saves only what Copy or Add left
' in the grid and in fields such as mAdjEligContact. The copy fields (mCopiedIncomeItems,
' mCopiedIncomeContacts, mCopiedAdjunctiveItems) are cleared by OK and Cancel once the edit is
' finished.
Imports System.Text
Imports WIC.LocalCache
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Participant.Mapping
Imports WIC.Utilities
Imports DRALENIA.BPDS.DataAccess
Imports Audit = WIC.Common.Audit
Imports AuditHelper = WIC.Common.AuditHelper
Imports WIC.Windows.Common
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Mapping

Partial Public Class frmIncomeCalculator
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Validates, rebuilds the adjunctive items, warns or stops on income ineligibility, saves the
    ''' contact and closes the dialog with OK. Every Exit Sub inside the Try still runs the Finally
    ''' block, which restores the cursor. Those exits skip the closing log line and leave
    ''' DialogResult unset, so the dialog stays open. Exceptions go to HandleException, so a failed
    ''' save also leaves the dialog open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Dim allIncomeEligibilityAmounts As New IncomeEligibilityAmounts
        Dim income As IncomeEligibilityAmount
        Dim incomeEligibilityAmounts As IncomeEligibilityAmounts
        Dim logicalOperator As String
        Dim adjCheckBox As CheckBox
        Dim adjunctiveIncome As Boolean = False
        Dim itm As IncomeContactAdjunctiveItem
        Dim dr As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow
        Dim fiscalYear As String
        Dim dt As Date
        Dim scrnDate As String
        Dim inColDateFormat As String = ""
        Dim containsFoodBenefitAdjunctiveItem As Boolean = False
        Dim adjIndividualIneligible As Boolean = False
        Dim fosterCareAdjunctiveItem As Boolean = False
        Dim annualSchoolYear As Boolean = False
        Dim lineItemDesc As String = ""
        Dim showHHIneligible As Boolean = False
        Dim allOtherIneligible As Boolean
        Dim householdIneligible As Boolean = False

        Try
            Logger.Write("IC OK - Start")

            Verify()

            Dim lIncomeContact As IncomeContact

            'Populate the Income Contact Adjunctive Items
            If CurrentIncomeContact IsNot Nothing Then
                ' The item list is cleared and refilled on each OK, so pressing OK twice does not
                ' duplicate items.
                If CurrentIncomeContact.IncomeContactAdjunctiveItems Is Nothing Then
                    CurrentIncomeContact.IncomeContactAdjunctiveItems = New IncomeContactAdjunctiveItems
                Else
                    CurrentIncomeContact.IncomeContactAdjunctiveItems.Clear()
                End If

                If CurrentIncomeContact IsNot Nothing Then

                    If CurrentIncomeContact.MemberAdjEligibilityContact IsNot Nothing Then

                        ' The three flags are set only from the member's own adjunctive rows, not
                        ' from the other household rows read below.
                        For Each dr In CurrentIncomeContact.MemberAdjEligibilityContact.DataSet.INCOMECONTACTADJUNCTIVEITEM
                            itm = New IncomeContactAdjunctiveItem

                            itm.StateWicId = dr.STATEWICID
                            ' Both loops stamp every item with the contact's screen date in
                            ' "M/dd/yyyy" form, the same form btnCopy uses when deleting
                            ' adjunctive rows.
                            itm.ScreenDate = CurrentIncomeContact.ScreenDate.ToString("M/dd/yyyy")
                            itm.AdjunctiveId = dr.ADJUNCTIVEID
                            itm.ProofCode = dr.PROOFCODE
                            itm.IndividualOnly = WIC.Common.Utilities.ConvertStringToBoolean(dr.INDIVIDUALONLY)
                            CurrentIncomeContact.IncomeContactAdjunctiveItems.Add(itm)

                            ' A row with INDIVIDUALONLY = "N" applies to the whole household, so
                            ' the household income check below is skipped.
                            If Not adjunctiveIncome AndAlso dr.INDIVIDUALONLY = "N" Then
                                adjunctiveIncome = True
                            End If

                            ' An individual-only row counts only when it belongs to this member's
                            ' StateWicId, meaning the member is covered but the rest of the
                            ' household may not be.
                            If Not adjIndividualIneligible AndAlso dr.INDIVIDUALONLY = "Y" AndAlso dr.STATEWICID = Member.StateWicId Then
                                adjIndividualIneligible = True
                            End If

                            ' Adjunctive id 3 is the case named fosterCareAdjunctiveItem, used
                            ' below to suppress the household warning.
                            If dr.ADJUNCTIVEID = 3 Then
                                fosterCareAdjunctiveItem = True
                            End If

                        Next
                    End If

                    If CurrentIncomeContact.OtherHouseholdAdjContact IsNot Nothing Then

                        For Each dr In CurrentIncomeContact.OtherHouseholdAdjContact.DataSet.INCOMECONTACTADJUNCTIVEITEM
                            itm = New IncomeContactAdjunctiveItem

                            itm.StateWicId = dr.STATEWICID
                            itm.ScreenDate = CurrentIncomeContact.ScreenDate.ToString("M/dd/yyyy")
                            itm.AdjunctiveId = dr.ADJUNCTIVEID
                            itm.ProofCode = dr.PROOFCODE
                            itm.IndividualOnly = WIC.Common.Utilities.ConvertStringToBoolean(dr.INDIVIDUALONLY)
                            CurrentIncomeContact.IncomeContactAdjunctiveItems.Add(itm)
                        Next
                    End If
                End If
            End If

            ' The warning runs only when the member is covered by an individual-only item and no
            ' household-wide item exists.
            If Not adjunctiveIncome Then
                If adjIndividualIneligible Then
                    ' This check uses today's fiscal year, while the save path below uses the
                    ' fiscal year of the contact's screen date.
                    fiscalYear = BusinessRules.GetFiscalYear(Date.Today)
                    Dim lrd As LocalReferenceData
                    Dim filters As Filters

                    lrd = New LocalReferenceData
                    filters = New Filters
                    filters.Add(New Filter("FiscalYear", OperatorType.Equal, fiscalYear), ComparerType.And_)
                    ' Loads every IncomeEligibilityAmount row from local reference data, then
                    ' keeps only those for the fiscal year through the filter.
                    lrd.GetData(LocalReferenceData.TableEnum.IncomeEligibilityAmount, IncomeEligibilityAmountMapping.GetMappings(), allIncomeEligibilityAmounts, Nothing, False)
                    incomeEligibilityAmounts = DirectCast(allIncomeEligibilityAmounts.Search(filters), IncomeEligibilityAmounts)
                    lrd = Nothing
                    filters = Nothing
                    ' The household size comes straight from the text box, so non-numeric text
                    ' makes CInt throw and the exception is handled below.
                    income = incomeEligibilityAmounts.GetIncomeEligibilityAmount(CInt(txtHouseHoldSize.Text.Trim))

                    ' When no limit exists for that size, a new, unpopulated amount object stands
                    ' in, so the comparison below still runs.
                    If income Is Nothing Then
                        income = New IncomeEligibilityAmount
                    End If

                    ' The warning is raised only when the monthly total exceeds the limit. For
                    ' example, a total of 2500 against a limit of 2400 warns, while a total of
                    ' 2400 does not.
                    If Not CDec(lblTotalAmountPerMonthVal.Text.Trim) > income.Amount Then
                        'Do nothing
                    Else
                        showHHIneligible = True

                        If Not mMember Is Nothing Then
                            ' A pregnant or infant member with the foster care item gets no
                            ' warning, even though the household total is over the limit.
                            If (mMember.WicStatusCode = Enums.WicStatusCode.Pregnant Or
                                    mMember.WicStatusCode = Enums.WicStatusCode.Infant) And
                                    fosterCareAdjunctiveItem Then
                                showHHIneligible = False
                            End If
                        End If

                        If showHHIneligible Then
                            ' Answering No (the default button) leaves without saving and without
                            ' setting IsIncomeChanged.
                            If MsgBox("Warning, other members of the household without individual adjunctive income eligibility will not be income eligible based on the current income information and will be terminated. Is this information correct?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, InitialWindowTitle) = MsgBoxResult.No Then
                                Exit Sub
                            End If
                        End If

                    End If
                End If
            End If

            IsIncomeChanged = True

            ' see if they are income eligible.
            mResourceManager = New WIC.Common.ResourceManager
            ' With no member loaded, the dialog works as a calculator only. It shows whether the
            ' household is income eligible and saves nothing.
            If Member Is Nothing Then
                ' Any visible, enabled, checked adjunctive box skips the message entirely.
                If Not AdjunctivelyEligible() Then
                    fiscalYear = BusinessRules.GetFiscalYear(Date.Today)
                    Dim lrd As LocalReferenceData
                    Dim filters As Filters

                    lrd = New LocalReferenceData
                    filters = New Filters
                    filters.Add(New Filter("FiscalYear", OperatorType.Equal, fiscalYear), ComparerType.And_)
                    lrd.GetData(LocalReferenceData.TableEnum.IncomeEligibilityAmount, IncomeEligibilityAmountMapping.GetMappings(), allIncomeEligibilityAmounts, Nothing, False)
                    incomeEligibilityAmounts = DirectCast(allIncomeEligibilityAmounts.Search(filters), IncomeEligibilityAmounts)
                    lrd = Nothing
                    filters = Nothing

                    income = incomeEligibilityAmounts.GetIncomeEligibilityAmount(CInt(txtHouseHoldSize.Text.Trim))

                    If income Is Nothing Then
                        income = New IncomeEligibilityAmount
                    End If

                    ' Here a total equal to the limit counts as eligible.
                    If CDec(lblTotalAmountPerMonthVal.Text.Trim) <= income.Amount Then ' If Member is not present, they are Income eligible.
                        MsgBox(mResourceManager.GetString(10132), MsgBoxStyle.OkOnly, InitialWindowTitle)
                    Else
                        MsgBox(mResourceManager.GetString(10133), MsgBoxStyle.OkOnly, InitialWindowTitle)
                    End If
                End If
            Else
                ' The contact's fields are copied from the screen first, so HouseholdSize below
                ' reflects the values just entered.
                AssignCurrentIncomeContactDetails()
                mHousehold.HouseholdSize = CurrentIncomeContact.HouseholdSize
                ' The grid's data source is taken as the final income list, so whatever Copy or
                ' Add last bound there is what gets saved.
                mIncomeItems = CType(dgCurrentIncome.DataSource, IncomeItems)

                CurrentIncomeContact.IncomeItems = mIncomeItems
                fiscalYear = BusinessRules.GetFiscalYear(CurrentIncomeContact.ScreenDate)
                Dim lrd As LocalReferenceData
                Dim Filters As Filters

                lrd = New LocalReferenceData
                Filters = New Filters
                Filters.Add(New Filter("FiscalYear", OperatorType.Equal, fiscalYear), ComparerType.And_)
                lrd.GetData(LocalReferenceData.TableEnum.IncomeEligibilityAmount, IncomeEligibilityAmountMapping.GetMappings(), allIncomeEligibilityAmounts, Nothing, False)
                incomeEligibilityAmounts = DirectCast(allIncomeEligibilityAmounts.Search(Filters), IncomeEligibilityAmounts)
                lrd = Nothing
                Filters = Nothing
                ' The limit is stored on the contact even when none was found. In that case a new,
                ' unpopulated amount object is stored.
                income = incomeEligibilityAmounts.GetIncomeEligibilityAmount(CurrentIncomeContact.HouseholdSize)

                ' overwrites the income eligibility amount with the amount determined when the age was calulated.  This primarily applies to when they are infants.
                If Not income Is Nothing Then
                    CurrentIncomeContact.IncomeEligibilityAmount = income
                Else
                    income = New IncomeEligibilityAmount
                    CurrentIncomeContact.IncomeEligibilityAmount = income
                End If

                If Not Member Is Nothing Then
                    ' When any checked adjunctive box makes the household eligible, the income
                    ' amount is not compared and the contact is saved as it is.
                    If AdjunctivelyEligible() Then
                        ' During MCA processing the contact is saved with CertStartDate cleared
                        ' and False as the second argument, whatever IsInvokedFromCGS is.
                        If Not IsMCAInProcess() Then
                            ServiceAgents.Instance.ParticipantServicesAgent.SaveIncomeContact(CurrentIncomeContact, Me.IsInvokedFromCGS)
                        Else
                            'If MCA is in process, CertStartDate should be set to 0 so the Income Screen date will be LTHIS + 1 on the Dialog Box
                            'for saving an IncomeContact in MCA segments.
                            CurrentIncomeContact.CertStartDate = Nothing
                            ServiceAgents.Instance.ParticipantServicesAgent.SaveIncomeContact(CurrentIncomeContact, False)
                        End If
                    Else
                        ' The income check uses the same rule as above: only a total strictly
                        ' above the limit is treated as ineligible.
                        If income.Amount < CDec(lblTotalAmountPerMonthVal.Text.Trim()) Then
                            Dim errmsg As String
                            ' The confirmation text differs depending on whether the dialog was
                            ' opened from CGS.
                            If Not Me.IsInvokedFromCGS Then
                                errmsg = mResourceManager.GetString(10092)
                            Else
                                errmsg = mResourceManager.GetString(10529)
                            End If
                            If MsgBox(errmsg, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, InitialWindowTitle) = MsgBoxResult.Yes Then
                                ' On Yes, the adjunctive eligibility data set is saved before the
                                ' income contact, and the participant is then flagged as marked
                                ' ineligible.
                                ServiceAgents.Instance.ParticipantServicesAgent.SaveAdjunctiveEligibilityContact(mAdjEligContact.DataSet)
                                If Not IsMCAInProcess() Then
                                    ServiceAgents.Instance.ParticipantServicesAgent.SaveIncomeContact(CurrentIncomeContact, Me.IsInvokedFromCGS)
                                Else
                                    'If MCA is in process, CertStartDate should be set to DateTime.MinValue so the Income Screen date will be LTHIS + 1 on the Dialog Box
                                    'for saving an IncomeContact in MCA segments.
                                    CurrentIncomeContact.CertStartDate = DateTime.MinValue
                                    ServiceAgents.Instance.ParticipantServicesAgent.SaveIncomeContact(CurrentIncomeContact, False)
                                End If
                                mMarkedParticipantIneligible = True
                            Else
                                ' On No, nothing is saved and the dialog stays open for
                                ' correction.
                                Exit Sub
                            End If
                        Else
                            If Not IsMCAInProcess() Then
                                ServiceAgents.Instance.ParticipantServicesAgent.SaveIncomeContact(CurrentIncomeContact, Me.IsInvokedFromCGS)
                            Else
                                'If MCA is in process, CertStartDate should be set to DateTime.MinValue so the Income Screen date will be LTHIS + 1 on the Dialog Box
                                'for saving an IncomeContact in MCA segments.
                                CurrentIncomeContact.CertStartDate = DateTime.MinValue
                                ServiceAgents.Instance.ParticipantServicesAgent.SaveIncomeContact(CurrentIncomeContact, False)
                            End If
                        End If
                    End If
                End If
            End If

            ' After saving, a member must have an income contact covering the current date. If
            ' none exists, the dialog stays open with a message and DialogResult is not set.
            If Not Member Is Nothing Then
                Dim IncContact As New IncomeContact
                IncContact = ServiceAgents.Instance.ParticipantServicesAgent.GetIncomeContactByDate(Member.StateWicId, Now())
                If IncContact Is Nothing Then
                    MsgBox(" You must enter data for current date or press the cancel button to exit !")
                    Exit Sub
                End If
            End If

            If Not mCopiedIncomeItems Is Nothing Then
                mCopiedIncomeItems = Nothing
            End If
            ' Setting DialogResult closes the modal dialog with OK, so ShowDialog returns OK to
            ' the caller.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK ' terminate the dialog box.
            ' A staff task is recorded only when the dialog was not opened from CGS.
            If Not Me.IsInvokedFromCGS Then ServiceAgents.Instance.SystemServicesAgent.RecordStaffTask(StaffTask.IncomeRecorded, 1)
            'Set the flag to False. As the OK button is clicked and changes has been saved already.
            mCopiedIncomeContacts = False
            'set the BusinessObject to nothing as the changes are already applied.
            mCopiedAdjunctiveItems = Nothing

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' The Finally block drops the lookup results and the resource manager on every path,
            ' including the early exits.
            incomeEligibilityAmounts = Nothing
            income = Nothing
            mResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
        Logger.Write("IC OK - Complete")

    End Sub

    ''' <summary>
    ''' Iterates through the controls on the Adjunctively Eligible Panel, which contains all the checkboxes.  Checks to see
    ''' if any of the checkboxes are checked.  If any are checked, we are adjunctively eligible.
    ''' </summary>
    ''' <returns> returns true if the Adjunctively eligible checkboxes are adjunctively eligible.</returns>
    ''' <remarks></remarks>
    Private Function AdjunctivelyEligible() As Boolean

        ' Only direct children of pnlAdjunctiveEligibility are examined, and a control counts only
        ' if its runtime type matches chkAdjElig1's type.
        Dim adjEligible As Boolean = False

        For Each ctl As Control In pnlAdjunctiveEligibility.Controls
            ' Hidden or disabled boxes are ignored even when checked, so a checked but disabled
            ' box does not make the household adjunctively eligible.
            If ctl.Visible = True AndAlso ctl.Enabled = True Then
                If ctl.GetType Is chkAdjElig1.GetType Then
                    If DirectCast(ctl, CheckBox).Checked Then
                        adjEligible = True
                    End If
                End If
            End If
        Next

        ' The result is True if at least one qualifying box is checked, and False for an empty
        ' panel.
        Return adjEligible

    End Function

    ''' <summary>
    ''' Closes the dialog by disposing it, without saving and without setting DialogResult. Only the
    ''' copied income items are dropped here.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        If Not mCopiedIncomeItems Is Nothing Then
            mCopiedIncomeItems = Nothing
        End If

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Copies the income information from the current income contact row displayed in the data grid.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        ' Copies the income items of the contact selected in the history tree into the current
        ' contact. On confirmation it also deletes the current contact's inactive adjunctive rows,
        ' then rebinds the grid and rewrites the current tree node.
        Me.Cursor = Cursors.WaitCursor

        Dim incomeItem As IncomeItem = Nothing
        Dim incomeItems As IncomeItems = New IncomeItems
        Dim treeNodeText As String
        Dim lineItemDesc As String
        Dim contactDetailsAvailable As Boolean = True
        Dim incomeDetailsAvailable As Boolean = True
        Dim treeNodeResultCue As Integer
        Dim mParticipant As New Member
        Dim mHouseholdMembers As New Members
        ' The earlier copy state is saved first because the flag is reset below. It is restored
        ' only when both availability flags end up False.
        Dim userWantstoCopy As Boolean = mCopiedIncomeContacts
        Dim isCurAdjEligCntexists As Boolean = False
        Dim isPrevContactExistsForCopying As Boolean = False

        Try
            mResourceManager = New WIC.Common.ResourceManager

            'This value is initialised to false at here, as User can stil click on Copy button before clicking on the Oke button
            mCopiedIncomeContacts = False

            ' Inactive adjunctive items are announced before any copying. Their ids, in
            ' mInactiveAdjunctiveIds, are deleted below once the user confirms.
            If contactDetailsAvailable AndAlso mContainsInactiveAdjunctiveItems Then
                MsgBox(" This current income contact has inactive adjunctive items and those won't be copied!", MsgBoxStyle.Information, InitialWindowTitle)
            End If

            If Not mCurrentAdjEligContact Is Nothing AndAlso mCurrentAdjEligContact.DataSet.INCOMECONTACTADJUNCTIVEITEM.Rows.Count > 0 Then
                isCurAdjEligCntexists = True
            End If

            ' Overwriting needs confirmation only when the current contact already has adjunctive
            ' rows or earlier income items exist. Answering No (the default button) leaves without
            ' changing anything, and the Finally block still clears the lists.
            If (isCurAdjEligCntexists Or mPrevContactIncomeItemExists) AndAlso (MsgBox("Income contact items currently exist. Do you want to overwrite these items?", MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, InitialWindowTitle) = MsgBoxResult.No) Then
                contactDetailsAvailable = False
                Exit Sub
            Else
                If (contactDetailsAvailable AndAlso Not mInactiveAdjunctiveIds Is Nothing) Then
                    For i As Integer = 0 To mInactiveAdjunctiveIds.Count - 1
                        ' Each inactive adjunctive id is removed from mAdjEligContact, keyed by
                        ' the current contact's StateWicId, the screen date in "M/dd/yyyy" form
                        ' and the id as a string.
                        mAdjEligContact.DeleteAdjunctiveEligibilityContactRow(CurrentIncomeContact.StateWicId, CurrentIncomeContact.ScreenDate.ToString("M/dd/yyyy"), mInactiveAdjunctiveIds.Item(i).ToString)
                    Next
                End If
            End If

            If incomeDetailsAvailable Then

                ' The grid currently shows the selected contact's items. Each one is cloned so the
                ' originals stay untouched.
                mIncomeItems = CType(dgCurrentIncome.DataSource, IncomeItems)
                If Not mIncomeItems Is Nothing AndAlso mIncomeItems.Count > 0 Then
                    For Each itm As IncomeItem In mIncomeItems
                        incomeItem = New IncomeItem
                        incomeItem.FrequencyDescription = GetFrequencyDescription(itm.FrequencyCode.ToString)
                        incomeItem.FrequencyCode = itm.FrequencyCode
                        incomeItem.Description = itm.Description
                        incomeItem.Amount = itm.Amount

                        incomeItem.LineItemId = itm.LineItemId

                        ' Clones take the current contact's StateWicId and ScreenDate. They are
                        ' flagged IsCopied and keep the selected contact's date as
                        ' OriginalScreenDate.
                        incomeItem.StateWicId = mCurrentIncomeContact.StateWicId
                        incomeItem.HoursPerWeek = itm.HoursPerWeek
                        incomeItem.ScreenDate = mCurrentIncomeContact.ScreenDate
                        incomeItem.Duration = itm.Duration
                        incomeItem.ProofOfIncome = itm.ProofOfIncome
                        incomeItem.IsCopied = True  ' Added for Defect #11035
                        ' Defect #11308
                        incomeItem.OriginalScreenDate = CDate(mSelectedScreenDate.ToString)
                        incomeItems.Add(incomeItem)
                    Next

                    'CR#16
                    mCurrentIncomeItems = DirectCast(incomeItems.Copy, IncomeItems)
                    ClearDataGrid()
                    dgCurrentIncome.DataSource = incomeItems
                    dgCurrentIncome.Refresh()

                    If incomeItems.Count = 0 Then
                        btnEdit.Enabled = False
                        btnDelete.Enabled = False
                    Else
                        btnEdit.Enabled = True
                        btnDelete.Enabled = True
                    End If

                End If
                ' The contact takes the new list even when the grid held no items, in which case
                ' the list is empty.
                CurrentIncomeContact.OriginalScreenDate = mOriginalScreenDate
                CurrentIncomeContact.IncomeItems = incomeItems

                mHouseHoldSize = txtHouseHoldSize.Text

                DisplayAmountPerMonth(incomeItems)
                mIncomeItems = incomeItems
                mCopiedIncomeItems = mIncomeItems
                Dim ctl As Control
                ' The history control's TreeView is located by scanning its children. If several
                ' exist, the last one found is used.
                For Each ctl In CtlIncomeHistory.Controls
                    If TypeOf (ctl) Is TreeView Then
                        mIncomeTreeView = DirectCast(ctl, TreeView)
                    End If
                Next
                Dim treeNodes As TreeNodeCollection = mIncomeTreeView.Nodes

                ' incomeItem holds the last clone made, so its description is passed. If nothing
                ' was cloned, the text of the selected tree node is passed instead.
                If Not incomeItem Is Nothing Then
                    lineItemDesc = incomeItem.Description
                    CopyLineItemsToTreeView(treeNodes, lineItemDesc)
                Else
                    CopyLineItemsToTreeView(treeNodes, CtlIncomeHistory.tvIncomeContacts.SelectedNode.Text)
                End If

                btnCopy.Enabled = False

            End If

            ' Marks that a copy is pending, so the copied data objects are generated for the OK
            ' and Cancel handlers to use or discard.
            If contactDetailsAvailable Or incomeDetailsAvailable Then
                mCopiedIncomeContacts = True
            ElseIf Not contactDetailsAvailable AndAlso Not incomeDetailsAvailable Then
                mCopiedIncomeContacts = userWantstoCopy
            End If

            If mCopiedIncomeContacts Then
                GenerateCurrentContactCopiedDataObjects()
            End If

            'Modifying the current tree node to reflect the update in ScreenDate
            If incomeDetailsAvailable Then
                btnCopy.Enabled = False
                Dim mTreeNode As New TreeNode
                mTreeNode = CtlIncomeHistory.tvIncomeContacts.SelectedNode
                treeNodeText = mTreeNode.Text
                ' The selected node's text has the selected contact's date ("MM/dd/yyyy") replaced
                ' by the current contact's screen date. For example, "05/01/2024 ..." becomes the
                ' current date followed by the same remainder.
                treeNodeText = treeNodeText.Replace(mSelectedScreenDate.ToString("MM/dd/yyyy"), mCurrentIncomeContact.ScreenDate)
                ' The first child of the first root node is treated as the current contact's node.
                ' It is updated only if it exists, and then it is reselected.
                If CtlIncomeHistory.tvIncomeContacts.Nodes(0).Nodes.Count > 0 Then
                    CtlIncomeHistory.tvIncomeContacts.Nodes(0).Nodes(0).Text = treeNodeText
                    CurrentIncomeContact.IsCopied = True
                    CtlIncomeHistory.CurrentIncomeContact = CurrentIncomeContact
                    CtlIncomeHistory.RefreshCurrentIncomeNode()
                    CtlIncomeHistory.tvIncomeContacts.SelectedNode = CtlIncomeHistory.tvIncomeContacts.Nodes(0).Nodes(0)
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            incomeItem = Nothing
            ' The Finally block clears the module-level working lists on every path, including the
            ' early exit after No.
            mFrequencyList = Nothing
            mDescriptionList = Nothing
            mAmtPerMonthList = Nothing
            incomeItems = Nothing
            mResourceManager = Nothing
            mHoursPerWeek = Nothing
            mInactiveAdjunctiveIds = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Adds a new income row to the grid
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        ' Opens the add-line-item dialog for a new IncomeItem. When it returns OK, the item is
        ' filled in and appended to the grid's income list, and the monthly total and the current
        ' tree node are refreshed. The grid is rebound even when the dialog is cancelled.
        Me.Cursor = Cursors.WaitCursor
        Dim frm As New frmAddIncomeLineItem() 'Dialog Box to add a new Income Line Item
        Dim frequencyDescription As String = String.Empty
        Dim lineItemDesc As String = String.Empty
        Dim frequencyCode As String
        Dim incomeTreeNodeText As String
        Dim incomeItem As New IncomeItem
        Dim dtIncomeItems As IncomeItems
        Dim itm As IncomeItem
        Dim parentTreeNodeText As String
        Dim chkNodeExists As String
        Dim freqDescText As String
        Dim newTreeViewDesc As String

        Try
            frm.IncomeItem = incomeItem
            freqDescText = incomeItem.FrequencyDescription
            ' The calculator is passed to the dialog only when SaveData is set.
            If SaveData Then
                frm.IncomeCalculator = Me
            End If

            If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                incomeItem = frm.IncomeItem
                frequencyCode = GetIncomeFrequencyDescription()
                freqDescText = incomeItem.FrequencyDescription

                With incomeItem
                    ' The frequency description is looked up from the first character of
                    ' FrequencyCode only. AmountPerMonth becomes a currency string with two
                    ' decimals built from FrequencyAmount.
                    .FrequencyDescription = GetFrequencyDescription(.FrequencyCode.Substring(0, 1))
                    .Description = CtlIncomeHistory.LineItemDescription(incomeItem)
                    .AmountPerMonth = FormatCurrency(.FrequencyAmount, 2)

                    ' The current contact's key is stamped on the item only when a current contact
                    ' exists. Its ScreenDate is stored as a short date string.
                    If Not mCurrentIncomeContact Is Nothing Then
                        .StateWicId = mCurrentIncomeContact.StateWicId
                        .ScreenDate = mCurrentIncomeContact.ScreenDate.ToShortDateString
                    End If
                End With

                If Not dgCurrentIncome.DataSource Is Nothing Then
                    mIncomeItems = CType(dgCurrentIncome.DataSource, IncomeItems)
                Else
                    mIncomeItems = New IncomeItems
                End If

                ' When the grid shows no rows, the new item starts a fresh list and any list
                ' already bound to the grid is replaced. Otherwise it is appended to the bound
                ' list.
                If dgCurrentIncome.VisibleRowCount = 0 Then
                    dtIncomeItems = New IncomeItems
                    dtIncomeItems.Add(incomeItem)
                    ClearDataGrid()
                    dgCurrentIncome.DataSource = dtIncomeItems
                    dgCurrentIncome.Refresh()
                    mIncomeItems = dtIncomeItems
                Else
                    mIncomeItems.Add(incomeItem)
                End If

            End If

            ' The grid is rebound to mIncomeItems even after Cancel. If mIncomeItems is Nothing,
            ' the grid is left with no data source and the buttons keep their state.
            ClearDataGrid()
            dgCurrentIncome.DataSource = mIncomeItems
            dgCurrentIncome.Refresh()

            If Not mIncomeItems Is Nothing Then
                If mIncomeItems.Count = 0 Then
                    btnEdit.Enabled = False
                    btnDelete.Enabled = False
                Else
                    btnEdit.Enabled = True
                    btnDelete.Enabled = True
                End If
            End If

            DisplayAmountPerMonth(mIncomeItems)

            'CR#173: Add to the list of tree nodes with existing text defined in "HH Adjunctive Eligibility:" text
            If Not (CtlIncomeHistory.tvIncomeContacts.Nodes Is Nothing OrElse CtlIncomeHistory.tvIncomeContacts.Nodes.Count <= 0) Then
                incomeTreeNodeText = BuildTreeNodeText()

                If incomeTreeNodeText.Length > 0 Then
                    ' Text from "HH Adjunctive Eligibility" to the end of the current node is
                    ' kept. InStr is 1-based, hence the -1 for Substring. For example, a node
                    ' "Wages ...; HH Adjunctive Eligibility: X" keeps "HH Adjunctive Eligibility:
                    ' X".
                    If InStr(CtlIncomeHistory.tvIncomeContacts.Nodes(0).Nodes(0).Text, "HH Adjunctive Eligibility") Then
                        chkNodeExists = CtlIncomeHistory.tvIncomeContacts.Nodes.Item(0).Nodes.Item(0).Text.Substring(InStr(CtlIncomeHistory.tvIncomeContacts.Nodes.Item(0).Nodes.Item(0).Text, "HH Adjunctive Eligibility") - 1)
                    Else
                        chkNodeExists = String.Empty
                    End If

                    If chkNodeExists = String.Empty Then
                        CtlIncomeHistory.tvIncomeContacts.Nodes.Item(0).Nodes.Item(0).Text = incomeTreeNodeText
                    Else
                        ' The rebuilt income text goes first and the kept adjunctive text is
                        ' appended after the SemiColonWithSpaceA separator. Without that marker,
                        ' the node text is simply replaced.
                        CtlIncomeHistory.tvIncomeContacts.Nodes.Item(0).Nodes.Item(0).Text = incomeTreeNodeText + SemiColonWithSpaceA + chkNodeExists
                    End If
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If Not (mIncomeItems Is Nothing) Then
                ' The Finally block refreshes the mCurrentIncomeItems copy on every path and
                ' always disposes the add dialog.
                mCurrentIncomeItems = CType(mIncomeItems.Copy, IncomeItems)
            End If
            Me.Cursor = Cursors.Default
            incomeItem = Nothing
            frm.Dispose()
            frm = Nothing
            dtIncomeItems = Nothing
        End Try

    End Sub

End Class
