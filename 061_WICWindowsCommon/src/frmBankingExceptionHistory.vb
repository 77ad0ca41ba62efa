' Searches banking exception history records by benefit number, exception reason, action, paid
' date range and quarantine date range, shows the results in a grid, and exports the grid to an
' Excel file. The constructor fills the two filter combo boxes from dictionary lists and puts an "
' All" entry first. Search runs the date-range checks first, and these throw to stop the search
' when any rule breaks. It then asks the financial services agent for a dataset, binds the first
' table and sorts it by history date. Export is enabled only after a search returns rows, and cell
' formatting rewrites date and Y/N columns for display.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Security
Imports DRALENIA.BPDS.Rule
Imports DRALENIA.BPDS.ExceptionServices
Imports WIC.Common.ResourceManager
Imports WIC.WebService.Logger
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.Security
Imports WIC.LocalCache
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents
Imports WIC.FinancialManagement
Imports WIC.Reporting

Public Class frmBankingExceptionHistory
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Holds the dataset from the latest search; each search replaces it with the one the service
    ''' agent returns.
    ''' </summary>
    Private mDS As New dsBankExceptionHistories

    ''' <summary>
    ''' Grid column names used in DGV.Columns lookups, so each must match a column name defined on
    ''' the grid; ArchivedCREATEDTTM maps to the column named "QuarantineDate".
    ''' </summary>
    Private Class dgvCols
        Public Shared BankExceptionHistoryID As String = "BankExceptionHistoryID"
        Public Shared [Action] As String = "Action"
        Public Shared [HistoryDate] As String = "HistoryDate"
        Public Shared [LOGID] As String = "LOGID"
        Public Shared [SERIALNO] As String = "SERIALNO"
        Public Shared [PAIDDATE] As String = "PAIDDATE"
        Public Shared [PAIDAMT] As String = "PAIDAMT"
        Public Shared [REJECTIONDATE] As String = "REJECTIONDATE"
        Public Shared [REJECTIONCODE] As String = "REJECTIONCODE"
        Public Shared [PRESENTMENTAMT] As String = "PRESENTMENTAMT"
        Public Shared [STAMPNUMBER] As String = "STAMPNUMBER"
        Public Shared [ERRORMSGID] As String = "ERRORMSGID"
        Public Shared [PROGRAMCODE] As String = "PROGRAMCODE"
        Public Shared [PAIDIND] As String = "PAIDIND"
        Public Shared [REAPPLYIND] As String = "REAPPLYIND"
        Public Shared [Active] As String = "Active"
        Public Shared [BankFileName] As String = "BankFileName"
        Public Shared [ConsignmentMachineId] As String = "ConsignmentMachineId"
        Public Shared [ArchivedCREATEDTTM] As String = "QuarantineDate"
        Public Shared [ExceptionReason] As String = "ExceptionReason"
    End Class

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.Milkmoustache)

        Dim mDictList As DictionaryListItems = New LocalCache.DictionaryListItems

        ' Get the List
        mDictList = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.ExceptionAction, False, False)
        ' The " All" item is inserted at index 0 so it becomes the default selection, and its
        ' empty ExternalID is what SelectedValue yields when it is chosen.
        Dim mAllDLItem2 As DictionaryListItem = New DictionaryListItem
        mAllDLItem2.Description = " All"
        mAllDLItem2.ExternalID = ""
        mDictList.Insert(0, mAllDLItem2)

        ' A new BindingContext gives this combo its own list position, separate from the form's
        ' shared context.
        Me.cboAction.BindingContext = New BindingContext

        ' Bind the combobox to the dictionary list
        Me.cboAction.DataSource = mDictList
        Me.cboAction.DisplayMember = "Description"
        Me.cboAction.ValueMember = "ExternalID"
        ' Index 0 is the inserted " All" item.
        Me.cboAction.SelectedIndex = 0
        Me.cboAction.SelectedIndex = 0

        Dim mDictListEx As DictionaryListItems = New LocalCache.DictionaryListItems

        ' Get the List
        mDictListEx = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.ExceptionReason, True, False)
        Dim mAllDLItem As DictionaryListItem = New DictionaryListItem
        mAllDLItem.Description = " All"
        mAllDLItem.ExternalID = ""
        mDictListEx.Insert(0, mAllDLItem)

        Me.cboExceptionReason.BindingContext = New BindingContext

        ' Bind the combobox to the dictionary list
        Me.cboExceptionReason.DataSource = mDictListEx
        Me.cboExceptionReason.DisplayMember = "Description"
        Me.cboExceptionReason.ValueMember = "ExternalID"
        Me.cboExceptionReason.SelectedIndex = 0
        Me.cboExceptionReason.SelectedIndex = 0

    End Sub

    Private Sub frmBankingExceptionHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help file path is the application base directory plus the Banking main help path; F1
        ' on the form opens topic id "99300".
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Banking, HelpIntegration.MainExecutableModeEnum.Main)
        HelpProvider1.SetHelpKeyword(Me, "99300")
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Failure is signalled by a thrown FormVerificationException, which skips
            ' DisplayGridData and lands in HandleException below.
            VerifyOKToSearch()

            DisplayGridData()

            ' enable the export to excel button when we display data
            Dim HasRows As Boolean = (Me.DGV.RowCount > 0)
            ' Export is enabled only when the new search produced rows, so an empty search
            ' disables it again.
            Me.btnExportToExcel.Enabled = HasRows
            If Not HasRows Then
                Dim msg As String = ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.BankExceptionHistorySearchNotFound)
                MsgBox(msg, MsgBoxStyle.OkOnly, Me.Text)
            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub DisplayGridData()

        ' Unbinding first keeps the grid from showing the previous results while the new query
        ' runs.
        Me.DGV.DataSource = Nothing

        Dim exceptionReason As String = ""
        ' SelectedValue can be Nothing, in which case an empty reason string is sent.
        If Not Me.cboExceptionReason.SelectedValue Is Nothing Then
            exceptionReason = Me.cboExceptionReason.SelectedValue.ToString
        End If

        mDS = ServiceAgents.Instance.FinancialServicesAgent.GetBankExceptionHistoryDS(Me.txtBenefitNumber.Text, exceptionReason, Me.drPaidDateRange.GetStartDate(), Me.drPaidDateRange.GetEndDate(), Me.drQuarDateRange.GetStartDate(), Me.drQuarDateRange.GetEndDate(), Me.cboAction.SelectedValue.ToString)

        ' With auto-generation off, only the columns defined on the grid are shown, filled from
        ' the table fields they are bound to.
        Me.DGV.AutoGenerateColumns = False
        Me.DGV.DataSource = mDS.Tables(0)
        ' Sorting needs a column named "HistoryDate" to exist on the grid.
        Me.DGV.Sort(Me.DGV.Columns(dgvCols.HistoryDate), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    Private Function VerifyOKToSearch() As Boolean

        Try

            ' Old halos and broken rules are cleared first so errors from an earlier search don't
            ' carry over; both date ranges then add to the same list.
            ClearHalo()
            mRulesBroken.Clear()
            Me.drPaidDateRange.VerifyDates(mRulesBroken)
            Me.drQuarDateRange.VerifyDates(mRulesBroken)

        Catch ex As Exception
            ' An unexpected error during the checks becomes a Break-level rule, so it is reported
            ' the same way as a failed date check.
            mRulesBroken.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, ex.Message, "", "")
        Finally
            ' Runs whether or not an exception occurred, so any entry in the list makes the search
            ' throw.
            If mRulesBroken.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mRulesBroken)
            End If
        End Try

    End Function

    Private Sub btnExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportToExcel.Click
        Try
            ' Export does nothing when the grid is empty, even if the button is clicked.
            If Me.DGV.RowCount = 0 Then
                Exit Sub
            End If

            Dim mTempDialog As New SaveFileDialog
            mTempDialog.Filter = "Excel files (*.xlsx)|*.xlsx"
            Dim mDialogResult As DialogResult = mTempDialog.ShowDialog

            ' Cancelling the dialog returns before the wait cursor is set.
            If (mDialogResult <> System.Windows.Forms.DialogResult.OK) Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Dim mFilename As String = mTempDialog.FileName

            ' The grid is passed with a one-element column index array holding 1 and a one-element
            ' header array holding an empty string.
            Dim mGridColumnsToExport(0) As Integer
            mGridColumnsToExport(0) = 1
            Dim ColumnHdrs(0) As String
            ColumnHdrs(0) = ""
            Dim conv As New DatasetExcelConversion()
            conv.ConvertDgvToFile(Me.DGV, ColumnHdrs, mGridColumnsToExport, mFilename, False, True)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub DGV_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV.CellFormatting
        Try
            Select Case e.ColumnIndex
                ' Column indexes are looked up by name on each call, and the first matching Case
                ' wins.
                Case Me.DGV.Columns(dgvCols.PAIDDATE).Index, Me.DGV.Columns(dgvCols.ArchivedCREATEDTTM).Index
                    ' DBNull values are left as they are; other values get a date-only format.
                    If Not IsDBNull(e.Value) Then
                        e.FormattingApplied = True
                        e.Value = Format(e.Value, "MM/dd/yyyy")
                    End If
                Case Me.DGV.Columns(dgvCols.HistoryDate).Index
                    If Not IsDBNull(e.Value) Then
                        e.FormattingApplied = True
                        ' Shows date and 12-hour time, so 14:07:09 appears as 2:07:09 PM.
                        e.Value = Format(e.Value, "MM/dd/yyyy h:mm:ss tt")
                    End If
                Case Me.DGV.Columns(dgvCols.REAPPLYIND).Index, Me.DGV.Columns(dgvCols.Active).Index
                    e.FormattingApplied = True
                    ' Only "Y" shows as Yes; any other value shows as No, and DBNull does too
                    ' because its ToString returns an empty string.
                    e.Value = IIf(e.Value.ToString = "Y", "Yes", "No")
            End Select

        Catch ex As Exception
            ' Formatting errors go to the form's common handler instead of being raised out of the
            ' grid event.
            HandleException(ex, Me.Text)
        End Try
    End Sub
End Class
