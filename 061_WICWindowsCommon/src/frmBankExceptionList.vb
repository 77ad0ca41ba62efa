''' <summary>
''' Windows form for searching bank exceptions by benefit number, exception reason, paid and
''' quarantine date ranges and active status. It lists the results in a grid, exports them to Excel,
''' and opens modal dialogs to resolve an exception, view exception history, process a banking file
''' or reconcile. A search checks both date ranges, then DisplayGridData loads mdsBankExceptions and
''' binds the grid to it. Resolving reads the hidden LOGID of the current row and fetches that
''' exception. If the dialog reports a change, RefreshGrid re-queries and merges the results into
''' the same dataset, so it relies on an earlier search. Resolving and processing a banking file
''' both need HasFullPermission.
''' </summary>
Public Class frmBankExceptionList
    ''' <summary>
    ''' Holds the results of the last search; RefreshGrid updates this dataset in place and rebinds
    ''' the grid to it.
    ''' </summary>
    Private mdsBankExceptions As WIC.FinancialManagement.dsBankExceptions


    ''' <summary>
    ''' Column names used to look up grid columns and row cells by name, so they must match the
    ''' grid's own column names; QuarantineDate maps to the CREATEDTTM column.
    ''' </summary>
    Private Class dgvCols
        Public Shared SerialNo As String = "SerialNo"
        Public Shared PaidDate As String = "PaidDate"
        Public Shared RedeemedAmt As String = "RedeemedAmt"

        Public Shared STAMPNUMBER As String = "STAMPNUMBER"
        Public Shared LOGID As String = "LOGID"
        Public Shared PROGRAMCODE As String = "PROGRAMCODE"
        Public Shared REAPPLYIND As String = "REAPPLYIND"
        Public Shared Active As String = "Active"
        Public Shared BankFileName As String = "BankFileName"
        Public Shared ExceptionReason As String = "ExceptionReason"
        Public Shared QuarantineDate As String = "CREATEDTTM"
        Public Shared ConsignmentMachineID As String = "ConsignmentMachineID"
    End Class


    Public Sub New()
        MyBase.New()

        InitializeComponent()

        Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.VIC)

        '''' Load items for reason combo
        Dim _dicList As WIC.LocalCache.DictionaryListItems = New WIC.LocalCache.DictionaryListItems()
        _dicList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.BankingExceptionReason, True, False)
        ' Puts an " All" entry first with an empty ExternalID, and that empty code is what the
        ' search sends as the reason filter.
        Dim _listItem As New WIC.LocalCache.DictionaryListItem
        _listItem.Description = " All"
        _listItem.ExternalID = ""
        _dicList.Insert(0, _listItem)
        ' Gives the combo its own binding context, so its selection position is kept apart from
        ' the form's default context.
        cboExceptionReason.BindingContext = New BindingContext
        cboExceptionReason.DataSource = _dicList
        cboExceptionReason.DisplayMember = "Description"
        cboExceptionReason.ValueMember = "ExternalID"
        ' Starts on the " All" entry at index 0.
        cboExceptionReason.SelectedIndex = 0
        cboExceptionReason.SelectedIndex = 0

    End Sub


    Private Sub frmBankExceptionList2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & _
            WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.VIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.Normal)
        HelpProvider1.SetHelpKeyword(Me, "31500")
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

        ' LOGID stays in the grid only as the key that btnResolveException_Click reads from the
        ' current row.
        Me.DGV.Columns(dgvCols.LOGID).Visible = False

    End Sub

    ''' <summary>
    ''' If VerifyOKToSearch throws, the grid is not reloaded and the exception goes to
    ''' HandleException; the Finally block always restores the cursor.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            VerifyOKToSearch()

            Me.DisplayGridData()
            ' Export and Resolve are enabled only when the search returned rows, and a message is
            ' shown when it returned none.
            Dim _dataFound As Boolean = (Me.DGV.RowCount > 0)

            Me.btnExportToExcel.Enabled = _dataFound
            If Not _dataFound Then
                Dim _msg As String = WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.MSG0640)
                MsgBox(_msg, MsgBoxStyle.OkOnly, Me.Text)
            End If

            Me.btnResolveException.Enabled = (Me.DGV.RowCount > 0)

        Catch _ex As Exception
            HandleException(_ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub DisplayGridData()

        ' Unbinds the grid before the new query, so the old rows are no longer shown while it
        ' runs.
        Me.DGV.DataSource = Nothing

        ' When neither the Active nor the Inactive button is checked, the status filter is an
        ' empty string.
        Dim _status As String = ""
        If Me.rbActive.Checked Then _status = "Y"
        If Me.rbInactive.Checked Then _status = "N"

        Dim _exceptionCode As String = ""
        If Me.cboExceptionReason.SelectedValue IsNot Nothing Then
            _exceptionCode = Me.cboExceptionReason.SelectedValue.ToString()
        End If

        Me.mdsBankExceptions = WIC.ServiceAgents.Instance.FinancialServicesAgent.GetBankExceptions(Me.txtBenefitNumber.Text, _exceptionCode, Me.drPaidDateRange.GetStartDate, Me.drPaidDateRange.GetEndDate, Me.drQuarDateRange.GetStartDate(), Me.drQuarDateRange.GetEndDate(), _status)

        ' With auto-generation off, only the columns already on the grid are shown, and dataset
        ' columns without a matching grid column are not shown.
        Me.DGV.AutoGenerateColumns = False
        Me.DGV.DataSource = Me.mdsBankExceptions.Tables(0)

        WIC.Windows.Common.DataGridViewHelper.modDataGridViewHelper.AutoAlign(Me.DGV, False)

        ' Orders the rows by serial number, ascending.
        Me.DGV.Sort(Me.DGV.Columns(dgvCols.SerialNo), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    ''' <summary>
    ''' Clears the halo and the rule list, then lets each date range add broken rules. An unexpected
    ''' error becomes a Failure rule. The Finally block throws FormVerificationException whenever
    ''' any rule is recorded, so a failed check always ends in an exception and never in a return
    ''' value.
    ''' </summary>
    Private Function VerifyOKToSearch() As Boolean

        Try
            Me.ClearHalo()
            mRulesBroken.Clear()
            Me.drPaidDateRange.VerifyDates(mRulesBroken)
            Me.drQuarDateRange.VerifyDates(mRulesBroken)

        Catch _ex As Exception
            mRulesBroken.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, _ex.Message, "", "")

        Finally
            If mRulesBroken.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mRulesBroken)
            End If
        End Try

    End Function

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        Try
            ' A double-click on the column header gives row index -1 and is ignored.
            If e.RowIndex < 0 Then
                Exit Sub
            End If
            ' Makes the clicked row current, because the resolve handler works on DGV.CurrentRow.
            Me.DGV.CurrentCell = Me.DGV(e.ColumnIndex, e.RowIndex)
            btnResolveException_Click(Nothing, Nothing)
        Catch _ex As Exception
            HandleException(_ex, Me.Text)

        End Try
    End Sub

    Private Sub DGV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV.CellFormatting
        Dim _colIndex As Integer

        Try
            _colIndex = e.ColumnIndex

            ' Date columns are shown as MM/dd/yyyy, and DBNull values are left unformatted.
            If _colIndex = DGV.Columns(dgvCols.PaidDate).Index OrElse _colIndex = DGV.Columns(dgvCols.QuarantineDate).Index Then
                If Not IsDBNull(e.Value) Then
                    e.FormattingApplied = True
                    e.Value = Format(e.Value, "MM/dd/yyyy")
                End If
            ElseIf _colIndex = DGV.Columns(dgvCols.REAPPLYIND).Index OrElse _colIndex = DGV.Columns(dgvCols.Active).Index Then
                e.FormattingApplied = True
                ' Only "Y" shows as "Yes". Any other value shows as "No", for example "N", or
                ' DBNull, whose ToString is empty.
                e.Value = IIf(e.Value.ToString = "Y", "Yes", "No")
            End If

        Catch _ex As Exception
            HandleException(_ex, Me.Text)
        End Try
    End Sub

    Private Sub btnExportToExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportToExcel.Click
        Dim sfdExportToExcel As System.Windows.Forms.SaveFileDialog
        Dim sExportedFilePath As String
        Dim formToShow As System.Windows.Forms.Form = Nothing

        Try
            ' Does nothing when the grid is empty, before any dialog is shown.
            If Me.DGV.RowCount = 0 Then Exit Sub
            sfdExportToExcel = New System.Windows.Forms.SaveFileDialog
            sfdExportToExcel.Filter = "Excel files (*.xlsx)|*.xlsx"
            If sfdExportToExcel.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                sExportedFilePath = sfdExportToExcel.FileName
                Dim aiColWidths() As Integer = {1}
                Dim asEmptyColumns() As String = {""}
                Dim objExcelConversion As New DatasetExcelConversion
                ' Exports the grid as it is displayed, so the file holds the grid's columns rather
                ' than the raw dataset.
                objExcelConversion.ConvertDgvToFile(Me.DGV, asEmptyColumns, aiColWidths, sExportedFilePath, False, True)
            End If

        Catch _ex As Exception
            HandleException(_ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            If formToShow IsNot Nothing Then formToShow.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Checks the selection first, then permission. Both failures are raised as
    ''' FormVerificationException and shown through HandleException. The dialog is disposed in
    ''' Finally on every path.
    ''' </summary>
    Private Sub btnResolveException_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResolveException.Click

        Dim _logId As Integer
        Dim _bankException As WIC.FoodInstruments.BankException
        Dim selectedRow As DataGridViewRow = Nothing
        Dim _frmResolveExceptions As frmResolveExceptions = Nothing

        Try
            selectedRow = DGV.CurrentRow
            If selectedRow Is Nothing Then
                Throw New DRALENIA.BPDS.FormVerificationException(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, "Please select an exception from the grid.", "", "")
            End If

            If Not Me.HasFullPermission Then
                Throw New DRALENIA.BPDS.FormVerificationException(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, "You do not have sufficient permission to Resolve Exception.  Please contact your supervisor.", "", "")
            End If

            ' Reads the log id from the hidden LOGID column of the selected row.
            _logId = CType(selectedRow.Cells(dgvCols.LOGID).Value, Integer)

            ' Fetches the exception from the service by log id, so the dialog works on current
            ' data rather than the grid row.
            _bankException = WIC.ServiceAgents.Instance.FinancialServicesAgent.GetBankException(_logId)

            _frmResolveExceptions = New frmResolveExceptions(_bankException)
            Me.Cursor = Cursors.WaitCursor
            _frmResolveExceptions.ShowDialog()

            ' Reloads only when the dialog reports that the exception was changed.
            If _frmResolveExceptions.BankExceptionDirty Then
                Me.RefreshGrid()
            End If


        Catch _ex As Exception
            HandleException(_ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            If _frmResolveExceptions IsNot Nothing Then _frmResolveExceptions.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Re-queries using the filter controls as they are now, then merges the results into the held
    ''' dataset instead of replacing it.
    ''' </summary>
    Private Sub RefreshGrid()
        Dim _filteredStatus As String = ""
        If rbActive.Checked Then _filteredStatus = "Y"
        If rbInactive.Checked Then _filteredStatus = "N"

        Dim _exceptionCode As String = ""
        If Me.cboExceptionReason.SelectedValue IsNot Nothing Then
            _exceptionCode = Me.cboExceptionReason.SelectedValue.ToString()
        End If

        Dim dsNewException As WIC.FinancialManagement.dsBankExceptions = _
            WIC.ServiceAgents.Instance.FinancialServicesAgent.GetBankExceptions(Me.txtBenefitNumber.Text, _exceptionCode, Me.drPaidDateRange.GetStartDate, _
                                                                            Me.drPaidDateRange.GetEndDate, Me.drQuarDateRange.GetStartDate(), _
                                                                            Me.drQuarDateRange.GetEndDate(), _filteredStatus)

        Dim dictPrematureTerminations As _
             New Dictionary(Of Integer, WIC.FinancialManagement.dsBankExceptions.dtBankExceptionsRow)()

        Dim dtNewExceptionData As WIC.FinancialManagement.dsBankExceptions.dtBankExceptionsDataTable = dsNewException.dtBankExceptions
        Dim dtCurrentExceptionData As WIC.FinancialManagement.dsBankExceptions.dtBankExceptionsDataTable = Me.mdsBankExceptions.dtBankExceptions

        ' Walks backwards so that RemoveAt does not shift the rows not yet visited.
        For ctr As Integer = dtCurrentExceptionData.Rows.Count - 1 To 0 Step -1

            Dim currentExceptionRow As WIC.FinancialManagement.dsBankExceptions.dtBankExceptionsRow = _
                CType(dtCurrentExceptionData.Rows(ctr), WIC.FinancialManagement.dsBankExceptions.dtBankExceptionsRow)

            ' Rows.Find matches by primary key, so the fetched table must have LOGID as its key.
            ' Example: held LOGIDs 5, 7 and 9 with fetched LOGIDs 5, 9 and 12 removes 7, updates 5
            ' and 9, and does not add 12.
            Dim updatedExceptionRow As WIC.FinancialManagement.dsBankExceptions.dtBankExceptionsRow = _
                    CType(dtNewExceptionData.Rows.Find(currentExceptionRow.LOGID), WIC.FinancialManagement.dsBankExceptions.dtBankExceptionsRow)

            If updatedExceptionRow Is Nothing Then
                dtCurrentExceptionData.Rows.RemoveAt(ctr)
                Continue For
            End If

            ' CopyValues is given the fetched row first and the held row second.
            dtCurrentExceptionData.CopyValues(updatedExceptionRow, currentExceptionRow)

        Next

        ' Commits the removals and updates so the rows end up marked unchanged.
        Me.mdsBankExceptions.AcceptChanges()

        ' Clearing the data source before setting it again makes the grid rebind to the edited
        ' table.
        Me.DGV.DataSource = Nothing
        Me.DGV.DataSource = Me.mdsBankExceptions.dtBankExceptions
    End Sub

    ''' <summary>
    ''' Opens the history dialog with no permission check.
    ''' </summary>
    Private Sub btnExceptionHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExceptionHistory.Click
        Dim _frmBankingExceptionHistory As frmBankingExceptionHistory = Nothing

        Try
            Me.Cursor = Cursors.WaitCursor
            _frmBankingExceptionHistory = New frmBankingExceptionHistory
            _frmBankingExceptionHistory.ShowDialog()

        Catch _ex As Exception
            HandleException(_ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
            If _frmBankingExceptionHistory IsNot Nothing Then _frmBankingExceptionHistory.Dispose()
        End Try
    End Sub


    Private Sub btnProcessBankingFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProcessBankingFile.Click
        Dim _frmProcessBankingFile As frmProcessBankingFile = Nothing

        Try


            ' Uses the same HasFullPermission check as resolving an exception.
            If Not Me.HasFullPermission Then
                Throw New DRALENIA.BPDS.FormVerificationException(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, "You do not have sufficient permission to Process Banking File.  Please contact your supervisor.", "", "")
            End If


            Me.Cursor = Cursors.WaitCursor
            _frmProcessBankingFile = New frmProcessBankingFile
            _frmProcessBankingFile.ShowDialog()

        Catch _ex As Exception
            HandleException(_ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
            If _frmProcessBankingFile IsNot Nothing Then _frmProcessBankingFile.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when the staff member has full access to either ResolveBankingException or
    ''' ProcessBankingFile. Either permission alone therefore allows both resolving and processing a
    ''' banking file.
    ''' </summary>
    Private Function HasFullPermission() As Boolean
        If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.FullAccess, WIC.Security.FeatureTypeEnum.ResolveBankingException) Then
            Return True
        End If

        If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.FullAccess, WIC.Security.FeatureTypeEnum.ProcessBankingFile) Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Opens the reconciliation dialog with no permission check.
    ''' </summary>
    Private Sub btnBankReconciliation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBankReconciliation.Click
        Dim _frBankReconciliation As frmBankReconciliation = Nothing

        Try
            Me.Cursor = Cursors.WaitCursor
            _frBankReconciliation = New frmBankReconciliation()
            _frBankReconciliation.ShowDialog()

        Catch _ex As Exception
            HandleException(_ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
            If _frBankReconciliation IsNot Nothing Then _frBankReconciliation.Dispose()
        End Try

    End Sub


    ''' <summary>
    ''' Because this handler is attached, the grid does not show its default error dialog for data
    ''' errors, and the errors are ignored.
    ''' </summary>
    Private Sub DGV_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGV.DataError

    End Sub

    Private Sub drPaidDateRange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles drPaidDateRange.Load

    End Sub
End Class
