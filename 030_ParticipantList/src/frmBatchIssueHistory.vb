' A search form for batch issue history. It filters by state WIC ID, household ID, agency and
' clinic, issue date range, batch ID and void status, shows the results in a grid, and runs
' details, void, reprint, unlock and Excel export on the current row. The search button first
' calls VerifyOKToSearch, which throws when any rule is broken. It then calls DisplayGridData,
' which replaces mdsBatchIssueHistory, turns the string dates into typed columns and rebinds the
' grid. The action buttons read the batch ID from the current row's first cell and look that row
' up in mdsBatchIssueHistory. Void and reprint re-run the search after their dialog returns OK,
' and SetButtonsState enables the actions only while the grid has rows.
Imports WIC.Common
Imports WIC.Common.ResourceManager
Imports WIC.Common.Utilities
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports WIC.Windows.Common

Public Class frmBatchIssueHistory
    ''' <summary>
    ''' Agency and clinic of the staff member's location, read when the form is constructed. In
    ''' Participant mode Load pins the combos to these values and then checks that the combos
    ''' actually hold them.
    ''' </summary>
    Private mAgencyID As String = ApplicationManager.CurrentStaffMember.Location.AgencyId
    Private mClinicId As String = ApplicationManager.CurrentStaffMember.Location.ClinicId

    Private mResourceManager As ResourceManager
    Private mACC As AgencyClinicComboBoxController
    ''' <summary>
    ''' Login name of the current principal, passed to AgencyClinicComboBoxController to build the
    ''' combo choices for this user.
    ''' </summary>
    Private MSearch_Userid As String = CType(ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name
    ''' <summary>
    ''' Replaced on every search and bound to the grid. The action buttons look rows up here by
    ''' batch ID, so it must stay in step with what the grid shows.
    ''' </summary>
    Private mdsBatchIssueHistory As New dsBatchIssueHistory

    ''' <summary>
    ''' Sentinel returned by the selection helpers when no row is current; callers treat any value
    ''' below zero as no selection.
    ''' </summary>
    Private Const CurrentRowSelectedNoRow As Integer = -1

    ''' <summary>
    ''' Grid column names. Only NumberOfChecks is read by name in this form; the batch ID is read by
    ''' position 0.
    ''' </summary>
    Private Class dgvCols
        Public Shared BatchIssueID As String = "colBatchIssueID"
        Public Shared IssueDate As String = "colIssueDate"
        Public Shared IssuedBy As String = "colIssuedBy"
        Public Shared NumberOfChecks As String = "colNumberOfChecks"
        Public Shared AgencyID As String = "colAgencyID"
        Public Shared ClinicID As String = "colClinicID"
        Public Shared VoidedDate As String = "colVoidedDate"
        Public Shared VoidedUser As String = "colVoidedUser"
        Public Shared VoidReasonDesc As String = "colVoidReasonDesc"
    End Class

    ''' <summary>
    ''' Void status filter sent to the service. It falls back to 1 when the combo has no selection.
    ''' </summary>
    Private ReadOnly Property SelectedVoidStatus() As Integer
        Get
            If cboVoidStatus.SelectedValue IsNot Nothing Then
                Return CInt(cboVoidStatus.SelectedValue)
            End If
            Return 1
        End Get
    End Property

    Private Sub frmBatchIssueHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' In the designer there is no staff member or service, so all runtime setup is
            ' skipped.
            If modDBHelper.SpiritDesignMode Then
                Exit Sub
            End If

            Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.FormIcon)

            Me.DGV.AutoGenerateColumns = False
            ' The default range runs from three months back to today, for example 15 Feb to 15
            ' May. The dates are stored as strings in the current culture's format.
            Me.drIssueDateRange.StartDate = Date.Today.AddMonths(-3).ToString()
            Me.drIssueDateRange.EndDate = Date.Today.ToString()
            ' The controller fills both combos for this user. Intialize must run before any
            ' SelectedAgencyID or SelectedClinicID is read or set.
            mACC = New AgencyClinicComboBoxController(MSearch_Userid, cboAgency, cboClinic, Nothing)
            mACC.Intialize()

            If Utilities.ApplicationMode = Utilities.ApplicationModeType.Participant Then
                mACC.SelectedAgencyID = mAgencyID
                mACC.SelectedClinicID = mClinicId
                cboAgency.Enabled = False
                cboClinic.Enabled = False
            End If
            ' The operators And and Or do not short-circuit, so every term is evaluated. The form
            ' closes when a disabled combo ended up on a value other than the staff location, or
            ' when the user has no agency choices at all. For example, a Participant-mode user at
            ' agency "01" whose combo reports another agency sees the permission message.
            If ((cboAgency.Enabled = False And mACC.SelectedAgencyID <> mAgencyID) Or mACC.NoAgencyChoices) OrElse _
            ((cboClinic.Enabled = False And mACC.SelectedClinicID <> mClinicId) Or mACC.NoAgencyChoices) Then
                MsgBox(ResourceManager.GetString(PermissionErrorMessagesEnum.UnauthorizedAccessToFeature, ResourceManager.AppTypeEnum.View, PermissionErrorMessagesTypeEnum.ParticipantManagementDemographics, FeatureTypeEnum.ParticipantManagement), MsgBoxStyle.Exclamation, Me.Text)
                Me.Close()
                Exit Sub
            End If

            ' The dictionary is bound as an array of KeyValuePair, so ValueMember "Key" and
            ' DisplayMember "Value" resolve to the pair's properties. SelectedVoidStatus then
            ' returns the enum value.
            Dim voidStatus As New Dictionary(Of Integer, String)
            voidStatus.Add(FoodInstrumentServiceAgent.VoidedCheckStatusEnum.All, "All")
            voidStatus.Add(FoodInstrumentServiceAgent.VoidedCheckStatusEnum.NotVoided, "Not Voided")
            voidStatus.Add(FoodInstrumentServiceAgent.VoidedCheckStatusEnum.Voided, "Voided")
            Me.cboVoidStatus.DataSource = voidStatus.ToArray
            Me.cboVoidStatus.ValueMember = "Key"
            Me.cboVoidStatus.DisplayMember = "Value"

            ' The help file path depends on the mode; in any other mode HelpNamespace keeps its
            ' designer value.
            If Utilities.ApplicationMode = Utilities.ApplicationModeType.BPDSL2 Then
                HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.BPDSL2, HelpIntegration.MainExecutableModeEnum.View)
            ElseIf Utilities.ApplicationMode = Utilities.ApplicationModeType.SPIRIT Then
                HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.BPDSL2, HelpIntegration.MainExecutableModeEnum.SPIRIT)
            End If
            HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "96200")
            ' The grid is still empty here, so this disables every action button until a search
            ' returns rows.
            SetButtonsState()
        Catch ex As Exception
            ' Any failure during setup closes the form rather than leaving it half initialised.
            HandleException(ex, Me.Text)
            Me.Close()
        End Try
    End Sub

    Private Sub frmBatchIssueHistory_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            btnClose_Click(sender, e)
        End If
    End Sub

    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click
        Try
            Cursor = Cursors.WaitCursor
            ' VerifyOKToSearch reports failure only by throwing FormVerificationException. The
            ' throw skips the fetch and lands in HandleException below.
            VerifyOKToSearch()
            DisplayGridData()
            ' DisplayGridData handles its own errors and unbinds the grid, so after a failed fetch
            ' the grid is empty when this count is taken.
            Dim grdHasrows As Boolean = DGV.RowCount > 0
            If Not grdHasrows Then
                Dim msg As String = ResourceManager.EditStrings(EditErrorMessagesTypeEnum.NoRecordsMatchSearchCriteria)
                MsgBox(msg, MsgBoxStyle.OkOnly, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Public, and also called after a successful void or reprint to refresh the grid.
    ''' </summary>
    Public Sub DisplayGridData()
        Try
            ' Unbinding first means a failed fetch leaves an empty grid instead of stale rows that
            ' no longer match mdsBatchIssueHistory.
            DGV.DataSource = Nothing

            Dim strStartDate As String = ""
            Dim strEndData As String = ""

            ' Dates are sent only when Range is chosen; with All, empty strings go to the service.
            If Me.radRange.Checked Then
                strStartDate = Me.drIssueDateRange.StartDate
                strEndData = Me.drIssueDateRange.EndDate
            End If

            ' TryParse leaves 0 when the text is blank or does not parse, so an empty Batch ID box
            ' sends 0.
            Dim batchIssueID As Integer = 0
            Integer.TryParse(txtBatchID.Text, batchIssueID)

            mdsBatchIssueHistory = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetBatchIssueHistory(umeStateWicID.Text, umeHouseholdID.Text, mACC.SelectedAgencyID, mACC.SelectedClinicID, strStartDate, strEndData, batchIssueID, SelectedVoidStatus)

            ' The service returns the dates as strings. Each one is copied into a typed column,
            ' and a blank or whitespace value becomes DBNull. The void check in
            ' btnVoidEntireBatch_Click relies on dtVoidedDate being null. A non-blank string that
            ' CDate cannot parse throws, and the Catch unbinds the grid.
            For Each oBatchIssuehistory As dsBatchIssueHistory.BatchIssueHistoryRow In mdsBatchIssueHistory.BatchIssueHistory.Rows
                If oBatchIssuehistory.VoidedDate.Trim = "" Then
                    oBatchIssuehistory.SetdtVoidedDateNull()
                Else
                    oBatchIssuehistory.dtVoidedDate = CDate(oBatchIssuehistory.VoidedDate)
                End If
                If oBatchIssuehistory.IssueDate.Trim = "" Then
                    oBatchIssuehistory.SetdtIssueDateNull()
                Else
                    oBatchIssuehistory.dtIssueDate = CDate(oBatchIssuehistory.IssueDate)
                End If
                ' A missing clinic is shown as "All". After this the row's ClinicID is no longer
                ' null, so reprint passes "All" as the clinic for such rows.
                If oBatchIssuehistory.IsClinicIDNull Then
                    oBatchIssuehistory.ClinicID = "All"
                End If

            Next

            DGV.AutoGenerateColumns = False
            ' The first table of the dataset is bound. Columns come only from the designer because
            ' AutoGenerateColumns is off.
            DGV.DataSource = mdsBatchIssueHistory.Tables(0)
            DataGridViewHelper.modDataGridViewHelper.AutoAlign(DGV, False)
            SetButtonsState()
        Catch ex As Exception
            DGV.DataSource = Nothing
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' A single gate for every row action: enabled exactly when the grid has at least one row.
    ''' </summary>
    Private Sub SetButtonsState()
        Dim dataIsOnGrid As Boolean = DGV.Rows.Count > 0
        btnBatchDetails.Enabled = dataIsOnGrid
        btnVoidEntireBatch.Enabled = dataIsOnGrid
        btnReprint.Enabled = dataIsOnGrid
        btnExport.Enabled = dataIsOnGrid
        btnUnlock.Enabled = dataIsOnGrid
    End Sub

    ''' <summary>
    ''' Collects rules into mRulesBroken. An unexpected exception during the checks is recorded as
    ''' one more rule. Finally throws FormVerificationException whenever any rule exists, so the
    ''' method never returns normally on bad input.
    ''' </summary>
    Private Function VerifyOKToSearch() As Boolean
        Try
            ClearHalo()
            mRulesBroken.Clear()

            ' Blank Batch ID is allowed and means no batch filter.
            If txtBatchID.Text <> "" Then
                If Not IsNumeric(txtBatchID.Text) Then
                    Me.mRulesBroken.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Validity, "Batch ID must be a valid number.", "", "")
                End If
            End If
            ' VerifyDates adds its own rules to the shared list. It runs only when a range is in
            ' use.
            If Me.radRange.Checked Then
                Me.drIssueDateRange.VerifyDates(Me.mRulesBroken)
            End If

        Catch ex As Exception
            mRulesBroken.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Validity, ex.Message, "", "")
        Finally
            If mRulesBroken.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mRulesBroken)
            End If
        End Try
    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Handles both radio buttons, so the date range control is enabled exactly while Range is
    ''' checked.
    ''' </summary>
    Private Sub radRange_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radRange.CheckedChanged, radDateAll.CheckedChanged
        Try
            Me.drIssueDateRange.Enabled = Me.radRange.Checked
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the batch ID from cell index 0 of the current cell's row, so the batch ID column must
    ''' stay at column index 0. Returns -1 when no cell is current.
    ''' </summary>
    Private ReadOnly Property SelectedBatchID() As Integer
        Get
            If DGV.CurrentCell Is Nothing Then
                Return CurrentRowSelectedNoRow
            End If
            Dim selectedRow As DataGridViewRow = DGV.Rows(DGV.CurrentCell.RowIndex)
            If selectedRow Is Nothing Then
                Return CurrentRowSelectedNoRow
            End If
            Return CType(selectedRow.Cells(0).Value, Integer)
        End Get
    End Property
    ''' <summary>
    ''' Same row lookup as SelectedBatchID, but reads the check count by column name. The count is
    ''' handed to the void dialog.
    ''' </summary>
    Private ReadOnly Property SelectedChecksCount() As Integer
        Get
            If DGV.CurrentCell Is Nothing Then
                Return CurrentRowSelectedNoRow
            End If
            Dim selectedRow As DataGridViewRow = DGV.Rows(DGV.CurrentCell.RowIndex)
            If selectedRow Is Nothing Then
                Return CurrentRowSelectedNoRow
            End If
            Return CType(selectedRow.Cells(dgvCols.NumberOfChecks).Value, Integer)
        End Get
    End Property

    ''' <summary>
    ''' Finds the typed row by its batch ID key and opens the detail dialog modally with it. If no
    ''' row matches, the dialog receives Nothing.
    ''' </summary>
    Private Sub btnBatchDetails_Click(sender As System.Object, e As System.EventArgs) Handles btnBatchDetails.Click
        Try
            If DGV.CurrentCell Is Nothing Then
                Exit Sub
            End If
            Dim selectedRow As DataGridViewRow = DGV.Rows(DGV.CurrentCell.RowIndex)

            Dim odr As dsBatchIssueHistory.BatchIssueHistoryRow = mdsBatchIssueHistory.BatchIssueHistory.FindByBatchIssueID(CType(selectedRow.Cells(0).Value, Integer))

            Dim frm As New frmBatchIssueHistoryDetail(odr)
            frm.Icon = Me.Icon
            frm.ShowDialog(Me)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Unlocks through the service. The grid is not refreshed afterwards.
    ''' </summary>
    Private Sub btnUnlock_Click(sender As System.Object, e As System.EventArgs) Handles btnUnlock.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim selectedBtchID As Integer = Me.SelectedBatchID
            If selectedBtchID >= 0 Then
                WIC.ServiceAgents.Instance.ParticipantServicesAgent().UnlockBatch(selectedBtchID)
            Else
                MsgBox("Please select a batch row to Unlock locked Households that are in that batch.", MsgBoxStyle.OkOnly, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Two checks must both pass: Add or higher on BatchIssueResolution, then Full on BatchIssue.
    ''' </summary>
    Private Sub btnVoidEntireBatch_Click(sender As System.Object, e As System.EventArgs) Handles btnVoidEntireBatch.Click
        Cursor = Cursors.WaitCursor
        Try
            If Not ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Add, FeatureTypeEnum.BatchIssueResolution) Then
                Dim msg As String = "You need Add or Full permission for Batch Issue Resolution."
                MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            If Not ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Full, FeatureTypeEnum.BatchIssue) Then
                ' Builds the text from a resource string, fills its #MSG# placeholder with the
                ' void text and swaps "participant" for "batch".
                Dim msg As String = GetString(PermissionErrorMessagesEnum.UnauthorizedAccessToFeature, AppTypeEnum.View, PermissionErrorMessagesTypeEnum.BatchIssue, FeatureTypeEnum.BatchIssue).Replace("#MSG#", GetString(PermissionErrorMessagesEnum.BatchIssueVoid, AppTypeEnum.View, PermissionErrorMessagesTypeEnum.Empty, FeatureTypeEnum.Empty)).Replace("participant", "batch")

                MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            Dim selectedBtchID As Integer = Me.SelectedBatchID
            If selectedBtchID >= 0 Then
                ' A non-null dtVoidedDate (set in DisplayGridData) marks the batch as voided. If
                ' the row is not found, the dialog still opens.
                Dim selectedRow As dsBatchIssueHistory.BatchIssueHistoryRow = mdsBatchIssueHistory.BatchIssueHistory.FindByBatchIssueID(selectedBtchID)
                If Not selectedRow Is Nothing Then
                    If Not selectedRow.IsdtVoidedDateNull Then
                        Dim msg As String = "Batch has already been Voided."
                        MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
                        Exit Sub
                    End If
                End If
                ' The grid is reloaded only when the void dialog returns OK.
                Using frmVoidBatch As New frmBatchIssueVoid(selectedBtchID, SelectedChecksCount, True, Nothing)
                    frmVoidBatch.Icon = Me.Icon
                    If frmVoidBatch.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                        DisplayGridData()
                    End If
                    frmVoidBatch.Dispose()
                End Using
            Else
                MsgBox("Please select a batch row to Void.", MsgBoxStyle.OkOnly, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Moves the current cell to the first visible column of row i, because DataGridView rejects an
    ''' invisible cell as CurrentCell. If no column is visible, nothing changes.
    ''' </summary>
    Private Sub SelectGridRow(ByVal i As Integer)


        For Each col As DataGridViewColumn In DGV.Columns
            If col.Visible Then
                DGV.CurrentCell = DGV(col.Index, i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Uses SelectedRows rather than CurrentCell. Returns -1 when nothing is selected or the lookup
    ''' throws.
    ''' </summary>
    Private Function CurrentRowIndex() As Integer
        Try
            If DGV.SelectedRows.Count = 0 Then
                Return CurrentRowSelectedNoRow
            End If
            Return DGV.SelectedRows(0).Index
        Catch ex As Exception
            Return CurrentRowSelectedNoRow
        End Try
    End Function

    Private Sub btnReprint_Click(sender As System.Object, e As System.EventArgs) Handles btnReprint.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Same two permission checks as voiding, with the reprint wording in the message.
            If Not ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Add, FeatureTypeEnum.BatchIssueResolution) Then
                Dim msg As String = "You need Add or Full permission for Batch Issue Resolution."
                MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            If Not ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Full, FeatureTypeEnum.BatchIssue) Then
                Dim msg As String = GetString(PermissionErrorMessagesEnum.UnauthorizedAccessToFeature, AppTypeEnum.View, PermissionErrorMessagesTypeEnum.BatchIssue, FeatureTypeEnum.BatchIssue).Replace("#MSG#", GetString(PermissionErrorMessagesEnum.BatchIssueReprint, AppTypeEnum.View, PermissionErrorMessagesTypeEnum.Empty, FeatureTypeEnum.Empty)).Replace("participant", "batch")

                MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            Dim selectedBtchID As Integer = Me.SelectedBatchID
            If selectedBtchID < 0 Then
                MsgBox("Please select a batch row to Reprint.", MsgBoxStyle.OkOnly, Me.Text)
                Exit Sub
            End If
            Dim selectedRow As dsBatchIssueHistory.BatchIssueHistoryRow = mdsBatchIssueHistory.BatchIssueHistory.FindByBatchIssueID(selectedBtchID)

            If Not selectedRow Is Nothing Then
                ' Here a non-null VoidReason marks the batch as voided, where void uses
                ' dtVoidedDate.
                If Not selectedRow.IsVoidReasonNull Then
                    Dim msg As String = "Batch has already been Voided."
                    MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Sub
                End If
            End If
            Dim agencyID As String = ""
            Dim clinicID As String = ""
            ' Null agency or clinic is passed as an empty string. A null clinic has already been
            ' replaced by "All" in DisplayGridData.
            If Not selectedRow.IsAgencyIDNull Then agencyID = selectedRow.AgencyID
            If Not selectedRow.IsClinicIDNull Then clinicID = selectedRow.ClinicID

            Using frmBatchIssueReprint As New frmBatchIssueOptionsReprint(selectedBtchID, True, Nothing, agencyID, clinicID, Nothing)
                frmBatchIssueReprint.Icon = Me.Icon
                ' The grid is reloaded only when the reprint dialog returns OK.
                If frmBatchIssueReprint.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    DisplayGridData()
                End If
                frmBatchIssueReprint.Dispose()
            End Using

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub btnExport_Click(sender As System.Object, e As System.EventArgs) Handles btnExport.Click
        Cursor = Cursors.WaitCursor
        Try
            ' The inner Try reports export errors, and the outer Finally always restores the
            ' cursor.
            Try
                Dim exportFileName As String
                Dim saveFileDialog1 As New SaveFileDialog()
                saveFileDialog1.Filter = "Excel files (*.xlsx)|*.xlsx"


                If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                    exportFileName = saveFileDialog1.FileName

                    ' Empty exclusion lists mean every grid column is written to the chosen .xlsx
                    ' file.
                    Dim excludedColumns() As Integer = {}
                    Dim excludedColHeaders() As String = {}
                    Dim converter As New DatasetExcelConversion
                    converter.ConvertDgvToFile(DGV, excludedColHeaders, excludedColumns, exportFileName, False, False)
                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        Try
            ' A double-click on a column header gives row index -1 and is ignored.
            If e.RowIndex < 0 Then
                Exit Sub
            End If
            ' Setting the current cell makes the details button read the clicked row. PerformClick
            ' does nothing while the button is disabled.
            DGV.CurrentCell = DGV.Rows(e.RowIndex).Cells(e.ColumnIndex)
            btnBatchDetails.PerformClick()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgv_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGV.CellBeginEdit
        Try
            ' Cancelling every edit keeps the grid read-only, so the bound rows change only
            ' through searches.
            e.Cancel = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub umeHouseholdID_LostFocus(sender As Object, e As System.EventArgs) Handles umeHouseholdID.LostFocus
        If Me.umeHouseholdID.Text.Trim <> "" Then
            ' Left-pads to 8 digits with zeros, so "123" becomes "00000123". Text of 8 or more
            ' characters is unchanged.
            Me.umeHouseholdID.Text = Me.umeHouseholdID.Text.PadLeft(8, CType("0", Char))
        End If
    End Sub
    ''' <summary>
    ''' Width and pad character used for the state WIC ID; the household ID box uses the same 8 and
    ''' "0" inline.
    ''' </summary>
    Private Const StateWicIdTotalwidth As Integer = 8
    Private Const StateWicIdPaddingChar As String = "0"
    Private Sub umeStateWicID_LostFocus(sender As Object, e As System.EventArgs) Handles umeStateWicID.LostFocus
        If Me.umeStateWicID.Text.Trim <> "" Then
            Me.umeStateWicID.Text = Me.umeStateWicID.Text.PadLeft(StateWicIdTotalwidth, CChar(StateWicIdPaddingChar))
        End If
    End Sub
    ''' <summary>
    ''' Clicking into an empty box puts the caret at position 0, so typing starts at the left edge.
    ''' </summary>
    Private Sub umeStateWicID_Click(sender As Object, e As System.EventArgs) Handles umeStateWicID.Click
        If Me.umeStateWicID.Text.Length = 0 Then
            Me.umeStateWicID.Select(0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Same caret placement for the household ID box when it is empty.
    ''' </summary>
    Private Sub umeHouseholdID_Click(sender As Object, e As System.EventArgs) Handles umeHouseholdID.Click
        If Me.umeHouseholdID.Text.Length = 0 Then
            Me.umeHouseholdID.Select(0, 0)
        End If
    End Sub


End Class
