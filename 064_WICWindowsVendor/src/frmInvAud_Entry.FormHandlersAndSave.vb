' Inventory audit entry form: on load it fills the visiting-staff list, audit dates, delivery and
' deposit text and two grids (redeemed benefit serial numbers in dgvFIs, food items in dgv), then
' snapshots those values. On close, the current values are compared with that snapshot, and the
' user is asked whether to save if anything differs. SaveChanges saves the audit header first, so
' its InvAuditID exists before the benefit rows and item rows are sent. Deleted grid rows are only
' hidden, and are then sent to the service with a negated InvAuditID. mSaveClicked,
' mChangesOccurred and mLastValidateFail are shared by these handlers and decide whether closing
' prompts, saves or is cancelled.
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Vendor
Imports WIC.Windows.Common

Partial Public Class frmInvAud_Entry
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Form Handlers"

    ''' <summary>
    ''' Runs on every close, including the close caused by SaveChanges setting DialogResult;
    ''' mSaveClicked skips the prompt when the Save button started that close.
    ''' </summary>
    Private Sub frmInvAud_Entry_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If (Not mSaveClicked) Then
                ' The snapshot comparison is only needed when no handler has already flagged a
                ' change, such as a row deletion in dgv_CellContentClick.
                If (Not mChangesOccurred) Then
                    Dim mNewStaffMember As String
                    ' Midnight of the default date stands for an empty date control, so an audit
                    ' date that stays empty compares equal to the snapshot.
                    Dim mNewAuditDate As Date = #12:00:00 AM#
                    Dim mNewDeliverySchedule As String
                    Dim mNewDepositFrequency As String
                    Dim mNewLastDepositDate As Date = #12:00:00 AM#

                    If (uccDateOfAudit.Value IsNot DBNull.Value) Then
                        ' Converting to a short date string and back drops the time of day, the
                        ' same way the snapshot was taken in the Load handler, so a time part
                        ' alone never counts as a change.
                        mNewAuditDate = CDate(FormatDateTime(CDate(uccDateOfAudit.Value), DateFormat.ShortDate))
                    End If
                    mNewStaffMember = cboVisitingStaffMember.Text
                    mNewDeliverySchedule = txtDeliveries.Text.Trim()
                    mNewDepositFrequency = txtDeposits.Text.Trim()
                    If (uccLastDepositDate.Value IsNot DBNull.Value) Then
                        mNewLastDepositDate = CDate(FormatDateTime(CDate(uccLastDepositDate.Value), DateFormat.ShortDate))
                    End If

                    ' Row counts catch added rows only: deleted rows are hidden, not removed, so
                    ' they still count in RowCount, and deletion sets mChangesOccurred directly
                    ' instead.
                    If (mInitVisitingStaffmember <> mNewStaffMember) _
                        Or (mInitAuditDate <> mNewAuditDate) _
                        Or (mInitDeliverySchedule <> mNewDeliverySchedule) _
                        Or (mInitDepositFrequency <> mNewDepositFrequency) _
                        Or (mInitLastDepositDate <> mNewLastDepositDate) _
                        Or (mInitItemsCount <> dgv.RowCount) _
                        Or (mInitRedeemedCount <> dgvFIs.RowCount) Then

                        mChangesOccurred = True
                    End If

                    ' A cell being edited has not been committed to the row yet, so a dirty
                    ' current row is treated as a change even when no count or field differs.
                    If (dgv.CurrentCell IsNot Nothing) Then
                        If (dgv.IsCurrentRowDirty) Then
                            mChangesOccurred = True
                        End If
                    End If
                    If (dgvFIs.CurrentCell IsNot Nothing) Then
                        If (dgvFIs.IsCurrentRowDirty) Then
                            mChangesOccurred = True
                        End If
                    End If
                End If
                If (mChangesOccurred) Then

                    If MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        Me.Cursor = Cursors.WaitCursor

                        ' If the last cell validation failed, committing would fail again, so the
                        ' grid is put back into edit mode instead of calling EndEdit.
                        If (dgv.CurrentCell IsNot Nothing) Then
                            If (dgv.IsCurrentRowDirty) Then
                                If (Not mLastValidateFail) Then
                                    dgv.EndEdit()
                                Else
                                    dgv.BeginEdit(True)
                                End If
                            End If
                        End If
                        If (dgvFIs.CurrentCell IsNot Nothing) Then
                            If (dgvFIs.IsCurrentRowDirty) Then
                                If (Not mLastValidateFail) Then
                                    dgvFIs.EndEdit()
                                Else
                                    ' The message is chosen in order: empty benefit number,
                                    ' repeated number (mDuplicateFI), otherwise the entered value
                                    ' is named as not valid.
                                    If dgvFIs.CurrentCell.Value = "" Then
                                        mRedeemedError = "An entry is required for the Benefit Number."
                                    ElseIf (mDuplicateFI) Then
                                        mRedeemedError = "The Benefit Number was repeated."
                                    Else
                                        mRedeemedError = "Benefit Number " & dgvFIs.CurrentCell.Value & " is not valid."
                                    End If
                                    MsgBox(mRedeemedError, MsgBoxStyle.Exclamation, Me.Text)
                                    dgvFIs.BeginEdit(True)
                                End If
                            End If
                        End If
                        ' Saving only goes ahead when validation passed; otherwise the close is
                        ' cancelled so the user can correct the cell that BeginEdit reopened.
                        If (Not mLastValidateFail) Then
                            ' Cleared before saving, so the FormClosing raised again by
                            ' SaveChanges setting DialogResult does not ask a second time.
                            mChangesOccurred = False
                            SaveChanges()
                        Else
                            e.Cancel = True
                        End If
                        Me.Cursor = Cursors.Default
                    End If
                End If

            End If
        Catch exp As Exception
            Me.Cursor = Cursors.Default
            ' Any error while checking or saving keeps the form open, so unsaved data is not lost
            ' when the form goes away.
            e.Cancel = True
            HandleException(exp, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The order of steps matters: the grids are set up before rows are added, saved values
    ''' override the defaults, and the change snapshot is taken last so it reflects the loaded
    ''' state.
    ''' </summary>
    Private Sub frmInvAudit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mCurrentDate As Date
        Dim mDefaultUserIndex As Integer
        Dim mProfile As UserProfile
        Dim mRowData() As String
        Dim mInvAuditFI As InvAuditFI
        Dim mRowIndex As Integer
        Dim mNewRowIndex As Integer
        Dim mNewRow As DataGridViewRow
        Dim mString As String
        Dim mDataRow As DataGridViewRow

        Try
            Me.Cursor = Cursors.WaitCursor

            ' The help file path is relative to the application base directory, and the topic id
            ' depends on whether this is a first audit.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            If FirstAudit Then
                HelpProvider1.SetHelpKeyword(Me, "30200")
            Else
                HelpProvider1.SetHelpKeyword(Me, "30300")
            End If
            Me.Icon = mResourceManager.GetIcon(4168D)
            LoadStaffMembers()

            mCurrentDate = #12:00:00 AM#

            mCurrentDate = Now()
            ' The audit date defaults to today and is replaced below only when the loaded audit
            ' has a non-default date.
            uccDateOfAudit.Value = mCurrentDate.ToShortDateString
            mCurrentDate = Today()
            ' Caps the last deposit date at today, so a future deposit date cannot be picked.
            uccLastDepositDate.CalendarInfo.MaxDate = mCurrentDate.ToShortDateString
            SetUpGrids()
            LoadListOfItems()
            txtDeliveries.Text = mAudit.Deliveries
            txtDeposits.Text = mAudit.Deposits
            If (Not mAudit.AuditDate = #12:00:00 AM#) Then
                mCurrentDate = mAudit.AuditDate
                uccDateOfAudit.Value = mCurrentDate.ToShortDateString
            End If
            mCurrentDate = mAudit.LastDepositDate
            If mAudit.LastDepositDate <> #12:00:00 AM# Then
                mCurrentDate = mAudit.LastDepositDate
                uccLastDepositDate.Value = mCurrentDate.ToShortDateString
            End If

            ' Selects the staff member whose UserId matches the audit; if none matches, the
            ' selection stays as LoadStaffMembers left it.
            For mDefaultUserIndex = 0 To cboVisitingStaffMember.Items.Count - 1
                mProfile = cboVisitingStaffMember.Items(mDefaultUserIndex)
                If mProfile.UserId = mAudit.UserId Then
                    cboVisitingStaffMember.SelectedIndex = mDefaultUserIndex
                    Exit For
                End If
            Next

            mInvAuditFIs = ServiceAgents.Instance.VendorServicesAgent().GetInventoryAuditFIs(mAudit.InvAuditID, mRecType)

            '**Display the serial numbers of the previous I & A's that are associated with this audit
            For Each mInvAuditFI In mInvAuditFIs
                ' Two cells per row: the serial number, and the InvAuditFIID in the second cell,
                ' which SaveChanges reads to tell saved rows from new ones.
                ReDim mRowData(1)
                mRowData(0) = mInvAuditFI.SerialNo
                mRowData(1) = mInvAuditFI.InvAuditFIID
                dgvFIs.Rows.Add(mRowData)
            Next

            ' On a later audit the item list is fixed: one row per dropdown value, Food_Name is
            ' not editable (see dgv_CellBeginEdit), and no new rows can be added.
            If (Not FirstAudit) Then
                '**Pre-load the food list with the drop down options (for dialysis)/upc descriptions (Food and Formula)
                mRowIndex = 0
                ' All empty rows are added first and filled by index in the second loop, so row 0
                ' gets the first value, row 1 the second, and so on, starting from an empty grid.
                For Each mString In mListOfFDIDropDownValues
                    mNewRow = New DataGridViewRow()
                    mNewRowIndex = dgv.Rows.Add(mNewRow)
                Next
                For Each mString In mListOfFDIDropDownValues
                    mDataRow = dgv.Rows(mRowIndex)
                    mDataRow.Cells(dgvCols.Food_Name).Value = mString

                    ' Show UPC descriptions if processing by UPC
                    If ByUPC AndAlso mdicUPCs.ContainsKey(mString) Then
                        mDataRow.Cells(dgvCols.UPC_Description).Value = mdicUPCs(mString).UpcDescription
                    End If

                    mRowIndex += 1
                Next

                dgv.AllowUserToAddRows = False
            End If
            ' Saved entries are loaded after the fixed rows, so LoadEntryRow_TryThis runs against
            ' a grid that already holds them.
            If (Not mInvAuditEntries Is Nothing) Then
                For Each mInvAuditEntry As InvAuditEntry In mInvAuditEntries
                    LoadEntryRow_TryThis(mInvAuditEntry)
                Next
            End If
            ' The same read-only test is repeated in dgv_CellBeginEdit and dgv_CellContentClick:
            ' view mode, or a first audit past the ItemsEntered stage.
            If (mFormMode = FormModeTypeEnum.View) _
                Or (FirstAudit And mStage > FirstAuditStageEnum.ItemsEntered) Then
                pnlFields.Enabled = False
                btnSave.Visible = False
                btnImportExcel.Enabled = False
                btnImportFromDevice.Enabled = False
                btnCancel.Text = "Close"
            Else
                btnSave.Visible = True
                btnCancel.Text = "Cancel"
            End If
            If FirstAudit Then
                ' On a first audit the last grid row is the placeholder for a new entry, so it
                ' gets the dropdown of items for new rows.
                LoadADropdown_tryThis(dgv.Rows.Count - 1, mListOfFDIDropDownNew, "")
            End If
            ' Snapshot of the loaded values, which FormClosing compares against; the dates go
            ' through the same short-date conversion used there.
            mInitVisitingStaffmember = cboVisitingStaffMember.Text
            If Not uccDateOfAudit.Value Is Nothing Then
                If uccDateOfAudit.Value IsNot DBNull.Value Then
                    mInitAuditDate = CDate(FormatDateTime(CDate(uccDateOfAudit.Value), DateFormat.ShortDate))
                End If
            End If
            mInitDeliverySchedule = Trim(txtDeliveries.Text)
            mInitDepositFrequency = Trim(txtDeposits.Text)

            If Not uccLastDepositDate.Value Is Nothing Then
                If uccLastDepositDate.Value IsNot DBNull.Value Then
                    mInitLastDepositDate = CDate(FormatDateTime(CDate(uccLastDepositDate.Value), DateFormat.ShortDate))
                End If
            End If


            ' Taken after all rows are loaded, so rows added by the load steps are not counted as
            ' user changes.
            mInitRedeemedCount = dgvFIs.RowCount
            mInitItemsCount = dgv.RowCount
            If FirstAudit Then
                If Not mTimer.Enabled Then
                    ' Starts the 100 ms timer on a first audit, unless it is already running.
                    mTimer.Interval = 100
                    mTimer.Enabled = True
                End If
            End If


        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#Region "Save/Cancel"

    ''' <summary>
    ''' Raises an exception instead of returning on failure; callers catch it, and the form stays
    ''' open.
    ''' </summary>
    Private Sub SaveChanges()
        Dim mIndex As Integer
        Dim mRow As DataGridViewRow
        Dim mInvAuditFI As InvAuditFI
        Dim mProfile As UserProfile
        Dim mNewInvAuditEntries As InvAuditEntries
        Dim mNewInvAuditFIs As InvAuditFis
        Dim mInvAuditEntry As InvAuditEntry

        ' Verify runs before anything is written, so an exception from it leaves the audit and its
        ' rows unsaved.
        Verify()

        If (mAudit Is Nothing) Then
            mAudit = New InvAudit()
        End If

        mAudit.FirstVisit = If(FirstAudit, "Y", "N")

        mAudit.VendorID = mVendorInfo.Vendor.VendorId
        mAudit.Deposits = txtDeposits.Text
        mAudit.Deliveries = txtDeliveries.Text
        ' The audit date is converted without a DBNull check, unlike the last deposit date, which
        ' is stored as the default midnight date when empty.
        mAudit.AuditDate = CDate(uccDateOfAudit.Value)
        If (IsDBNull(uccLastDepositDate.Value)) Then
            mAudit.LastDepositDate = #12:00:00 AM#
        Else
            mAudit.LastDepositDate = CDate(uccLastDepositDate.Value)
        End If
        ' Needs a staff member to be selected, because UserId is read from the selected item.
        mProfile = cboVisitingStaffMember.SelectedItem
        mAudit.UserId = mProfile.UserId
        ' The saved audit returned by the service replaces mAudit, so a new audit now has the
        ' InvAuditID that the rows below are tied to.
        mAudit = ServiceAgents.Instance.VendorServicesAgent().SaveInventoryAudit(mAudit)

        If (mInvAuditFIs Is Nothing) Then
            mInvAuditFIs = New InvAuditFis()
        End If

        ' mNewInvAuditFIs collects only the rows to send: new, changed or deleted. mInvAuditFIs
        ' stays the full list that rows are matched against.
        mNewInvAuditFIs = New InvAuditFis()
        '**Save the serial numbers of the previous I & A's that are associated with this audit
        For mIndex = 0 To dgvFIs.Rows.Count - 1
            mRow = dgvFIs.Rows(mIndex)
            ' Rows with an empty serial number are skipped completely, whether visible or hidden.
            If (Not IsDBNull(mRow.Cells(0).Value)) _
                AndAlso (mRow.Cells(0).Value IsNot Nothing) _
                AndAlso (mRow.Cells(0).Value.ToString <> "") Then
                ' An empty second cell means the row was typed in this session and has no database
                ' id.
                If (mRow.Cells(1).Value Is Nothing) Then
                    If mRow.Visible Then
                        mInvAuditFI = New InvAuditFI
                        mInvAuditFI.InvAuditID = mAudit.InvAuditID
                        mInvAuditFI.SerialNo = mRow.Cells(0).Value
                        mInvAuditFI.RecType = mRecType
                        ' A new row is added to the full list too, so later matching in this form
                        ' sees it.
                        mInvAuditFIs.Add(mInvAuditFI)
                        mNewInvAuditFIs.Add(mInvAuditFI)
                    Else
                        '**Not in database, but row was deleted
                        For Each mEntry As InvAuditFI In mInvAuditFIs
                            If mEntry.InvAuditFIID = mRow.Cells(1).Value Then
                                ' Deletion is marked by a negative InvAuditID; Math.Abs keeps it
                                ' negative if it is already negated, so 42 becomes -42 and -42
                                ' stays -42.
                                mEntry.InvAuditID = -Math.Abs(mEntry.InvAuditID)
                                Exit For
                            End If
                        Next
                    End If
                Else
                    '**In database
                    For Each mEntry As InvAuditFI In mInvAuditFIs
                        ' Saved rows are matched to their list entry by id; each matched entry is
                        ' sent only if it was deleted or its serial number differs.
                        If mEntry.InvAuditFIID = mRow.Cells(1).Value Then
                            If Not mRow.Visible Then
                                '**Was deleted
                                mEntry.InvAuditID = -Math.Abs(mEntry.InvAuditID)
                                mNewInvAuditFIs.Add(mEntry)
                            ElseIf mEntry.SerialNo <> mRow.Cells(0).Value Then
                                '**Was changed
                                mEntry.SerialNo = mRow.Cells(0).Value
                                mNewInvAuditFIs.Add(mEntry)
                            End If
                            Exit For
                        End If
                    Next
                End If
            End If
        Next
        ' The service is not called when no benefit row changed.
        If (mNewInvAuditFIs.Count > 0) Then
            ServiceAgents.Instance.VendorServicesAgent().SaveInventoryAuditfis(mNewInvAuditFIs)
        End If

        If (mInvAuditEntries Is Nothing) Then
            mInvAuditEntries = New InvAuditEntries()
        End If
        ' As with the benefit rows, mInvAuditEntries is the full list and mNewInvAuditEntries
        ' holds only what goes to the service.
        mNewInvAuditEntries = New InvAuditEntries()

        '**Save the food/formula/dialysis entries
        Dim i As Integer
        Dim DataRow As DataGridViewRow

        For i = 0 To dgv.Rows.Count - 1
            DataRow = dgv.Rows(i)

            If (Not IsDBNull(DataRow.Cells(dgvCols.Food_Name).Value)) _
                AndAlso (DataRow.Cells(dgvCols.Food_Name).Value IsNot Nothing) _
                AndAlso (DataRow.Cells(dgvCols.Food_Name).Value <> "") Then

                ' A missing or zero ID marks an item row that has not been saved yet.
                If ((DataRow.Cells(dgvCols.ID).Value Is Nothing) OrElse DataRow.Cells(dgvCols.ID).Value = 0) Then
                    If DataRow.Visible Then
                        mInvAuditEntry = New InvAuditEntry
                        mInvAuditEntry.InvAuditID = mAudit.InvAuditID
                        Dim foodOrUPC As String
                        ' In UPC mode the cell holds a UPC code, which is looked up in mdicUPCs;
                        ' otherwise it holds a description, which is looked up in mdicFDIsByDesc.
                        If ByUPC Then
                            foodOrUPC = DataRow.Cells(dgvCols.Food_Name).Value
                            mInvAuditEntry.UPCCode = foodOrUPC
                            If mdicUPCs.ContainsKey(foodOrUPC) Then
                                mInvAuditEntry.DistributionItemID = mdicUPCs(foodOrUPC).DistributionItemID
                            End If
                        Else
                            If mdicFDIsByDesc.ContainsKey(DataRow.Cells(dgvCols.Food_Name).Value) Then
                                mInvAuditEntry.DistributionItemID = mdicFDIsByDesc(DataRow.Cells(dgvCols.Food_Name).Value).DistributionItemId
                            End If
                        End If
                        ' A new row is saved only if its name resolved to a DistributionItemID
                        ' above zero; rows that do not match either dictionary are left out of the
                        ' batch without a message.
                        If mInvAuditEntry.DistributionItemID > 0 Then
                            mInvAuditEntry.Price = DataRow.Cells(dgvCols.Price).Value
                            mInvAuditEntry.ShelfCnt = DataRow.Cells(dgvCols.Shelf).Value
                            mInvAuditEntry.StorageCnt = DataRow.Cells(dgvCols.Storage).Value
                            mInvAuditEntries.Add(mInvAuditEntry)
                            mNewInvAuditEntries.Add(mInvAuditEntry)
                        End If
                    Else
                        '**Not in database, but row was deleted
                        For Each mEntry As InvAuditEntry In mInvAuditEntries
                            ' For a hidden new row the ID is missing or zero, so this test is
                            ' false and no entry is negated.
                            If (Not (DataRow.Cells(dgvCols.ID).Value Is Nothing)) _
                                And (DataRow.Cells(dgvCols.ID).Value) <> 0 Then
                                If mEntry.InvAuditEntryID = DataRow.Cells(dgvCols.ID).Value Then
                                    mEntry.InvAuditID = -Math.Abs(mEntry.InvAuditID)
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                Else
                    '**In the database
                    For Each mEntry As InvAuditEntry In mInvAuditEntries
                        If mEntry.InvAuditEntryID = DataRow.Cells(dgvCols.ID).Value Then
                            If ByUPC Then
                                Dim upcCode As String = DataRow.Cells(dgvCols.Food_Name).Value
                                mEntry.UPCCode = upcCode
                                mEntry.DistributionItemID = mdicUPCs(upcCode).DistributionItemID
                            Else
                                mEntry.DistributionItemID = mdicFDIsByDesc(DataRow.Cells(dgvCols.Food_Name).Value).DistributionItemId
                            End If
                            mEntry.Price = DataRow.Cells(dgvCols.Price).Value
                            ' Shelf and storage are converted with CInt here, while new rows
                            ' assign the cell values directly.
                            mEntry.ShelfCnt = CInt(DataRow.Cells(dgvCols.Shelf).Value)
                            mEntry.StorageCnt = CInt(DataRow.Cells(dgvCols.Storage).Value)
                            If Not DataRow.Visible Then
                                ' A hidden saved row is marked deleted by negating its InvAuditID,
                                ' which also counts as a property change, so it is sent.
                                mEntry.InvAuditID = -Math.Abs(mEntry.InvAuditID)
                            End If
                            If mEntry.PropertyValuesHaveChanged Then
                                mNewInvAuditEntries.Add(mEntry)
                            End If
                            Exit For
                        End If
                    Next

                End If
            End If
        Next

        If (mNewInvAuditEntries.Count > 0) Then
            ServiceAgents.Instance.VendorServicesAgent().SaveInventoryAuditEntries(mNewInvAuditEntries)
        End If

        ' Setting DialogResult to OK closes the modal form, which raises FormClosing again; by
        ' then mChangesOccurred is False, so no prompt appears.
        Me.Cursor = Cursors.Default
        DialogResult = DialogResult.OK

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try

            ' Clearing the flag first means a failed save still prompts on a later close only if
            ' the snapshot comparison finds a difference.
            mChangesOccurred = False
            ' The flag is set before SaveChanges sets DialogResult = OK, which under Mono raises
            ' FormClosing at once, so FormClosing sees it and does not ask to save again. If the
            ' save throws, the flag goes back to False and the form stays open.
            mSaveClicked = True
            SaveChanges()
        Catch exp As Exception
            mSaveClicked = False
            HandleException(exp, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Closing still goes through FormClosing, so the user is asked to save when changes are
        ' found.
        DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

#End Region

#Region "grid"


    Private Sub dgv_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgv.CellBeginEdit

        Try
            ' Blocks every edit when the form is read-only, using the same test as the Load
            ' handler.
            If (mFormMode = FormModeTypeEnum.View) _
                Or (FirstAudit And mStage > FirstAuditStageEnum.ItemsEntered) Then
                e.Cancel = True
                Return
            End If

            Select Case e.ColumnIndex
                ' Total is computed in dgv_CellEndEdit from shelf plus storage, so it cannot be
                ' edited by hand.
                Case dgv.Columns(dgvCols.Total).Index
                    e.Cancel = True
                Case dgv.Columns(dgvCols.UPC_Description).Index
                    ' Don't allow editing of UPC description.
                    e.Cancel = True
                Case dgv.Columns(dgvCols.Food_Name).Index
                    ' Item names are chosen only on a first audit; later audits keep the fixed
                    ' list loaded in the Load handler.
                    If Not FirstAudit Then
                        e.Cancel = True
                    End If
            End Select

        Catch exp As Exception
            HandleException(exp, Me.Text)
        End Try
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Dim mMessageText As String
        Dim mRow As DataGridViewRow


        Try

            If (mFormMode = FormModeTypeEnum.View) _
               Or (FirstAudit And mStage > FirstAuditStageEnum.ItemsEntered) Then
                Return
            End If

            Select Case e.ColumnIndex

                ' Only clicks in the Delete column do anything; clicks in other columns are
                ' ignored.
                Case dgv.Columns(dgvCols.Delete).Index

                    If FirstAudit Then
                        ' On a first audit the last row is the new-entry placeholder, so clicking
                        ' its Delete cell does nothing.
                        If e.RowIndex = dgv.Rows.Count - 1 Then
                            Return
                        End If
                    End If
                    mMessageText = "Are you sure you want to delete the selected Inventory Audit entry?"
                    If MsgBox(mMessageText, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        mRow = dgv.Rows(e.RowIndex)
                        ' The row is hidden rather than removed, so SaveChanges can still find its
                        ' ID and send the deletion.
                        mRow.Visible = False
                        ' A hidden row no longer needs a valid value, so a pending validation
                        ' failure stops blocking the save.
                        mLastValidateFail = False
                        mChangesOccurred = True
                        ' Rebuilds the dropdowns now that this row's item is gone from the visible
                        ' rows.
                        LoadAllDropdowns()

                    End If
            End Select
        Catch exp As Exception
            HandleException(exp, Me.Text)
        End Try
    End Sub

    Private Sub dgv_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellEndEdit
        Dim mRow As DataGridViewRow
        Dim mStorage As Integer
        Dim mShelf As Integer
        Dim mUPC As String
        Dim mDataRow As DataGridViewRow

        Try
            Select Case e.ColumnIndex
                Case dgv.Columns(dgvCols.Shelf).Index, dgv.Columns(dgvCols.Storage).Index
                    '**Shelf or Storage entry changed
                    mRow = dgv.Rows(e.RowIndex)
                    mStorage = 0
                    ' Empty or DBNull cells count as zero, so storage 3 with an empty shelf gives
                    ' a total of 3.
                    If Not (mRow.Cells(dgvCols.Storage).Value Is Nothing) _
                        AndAlso (Not IsDBNull(mRow.Cells(dgvCols.Storage).Value)) Then
                        mStorage = mRow.Cells(dgvCols.Storage).Value
                    End If
                    mShelf = 0
                    If Not mRow.Cells(dgvCols.Shelf).Value Is Nothing _
                        AndAlso (Not IsDBNull(mRow.Cells(dgvCols.Shelf).Value)) Then
                        mShelf = mRow.Cells(dgvCols.Shelf).Value
                    End If
                    ' Adds as Long, so two large Integer counts do not overflow; for example
                    ' storage 3 and shelf 5 give a total of 8.
                    mRow.Cells(dgvCols.Total).Value = CLng(mStorage) + CLng(mShelf)

                Case dgv.Columns(dgvCols.Food_Name).Index

                    ' If user selected a UPC then display its description if available.
                    If ByUPC Then
                        mDataRow = dgv.Rows(e.RowIndex)
                        mUPC = mDataRow.Cells(dgvCols.Food_Name).Value
                        ' Checks for Nothing and DBNull before the dictionary lookup, so an empty
                        ' selection leaves the description unchanged.
                        If (mUPC IsNot Nothing AndAlso Not IsDBNull(mUPC) AndAlso mdicUPCs.ContainsKey(mUPC)) Then
                            mDataRow.Cells(dgvCols.UPC_Description).Value = mdicUPCs(mUPC).UpcDescription
                        End If
                    End If

                    ' Any change to the item name starts the 100 ms timer, unless it is already
                    ' running.
                    If Not mTimer.Enabled Then
                        mTimer.Interval = 100
                        mTimer.Enabled = True
                    End If

            End Select


        Catch exp As Exception
            HandleException(exp, Me.Text)
        End Try

    End Sub

#End Region

#End Region


End Class
