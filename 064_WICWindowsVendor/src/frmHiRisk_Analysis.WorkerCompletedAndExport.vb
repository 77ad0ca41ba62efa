' Handles the end of each background analysis worker: it adds one grid column per test in the
' result, then fills every vendor row with the returned value or the criterion's default. Once the
' last worker is done, it unlocks the form and reports which tests failed. It can also rebuild the
' same grid from results saved for a fiscal year, export the visible grid to a spreadsheet file,
' and reorder the columns. The methods share some form state. mdicWorkersTestName maps each
' running worker to its comma-joined test names, and mRows maps a vendor ID to its grid row.
' mdicCriteriasByTip gives each test's default value, format and sort order, and mFormats keeps
' cell formats between exports. Workers must be registered in mdicWorkersTestName, and mRows and
' the criteria dictionaries must be filled, before any worker completes.
Imports Wic.Windows.Common
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Common
Imports Wic.Common
Imports Wic.Vendor
Imports Wic.Security
Imports System.Threading
Imports System.IO
Imports System.ComponentModel
Imports WIC.OpenXml
Imports OpenNETCF.Desktop.Communication

Partial Public Class frmHiRisk_Analysis
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Runs when a worker ends. It uses the worker as the key to find its tests, logs or applies
    ''' the result, and drops the worker from the pending map. The grid is finalised only when that
    ''' map becomes empty.
    ''' </summary>
    Private Sub Worker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Dim cTestID As String = ""
        Try
            ' Returns before anything else when the form is closing, so no later line touches
            ' disposed controls.
            If Me.Disposing OrElse Me.IsDisposed Then Return
            ' Freeing the slot first lets the next queued analysis start, whether this one failed
            ' or not.
            mTPool.Release() 'release the sempaphore and free up a thread

            Dim worker As ComponentModel.BackgroundWorker = DirectCast(sender, ComponentModel.BackgroundWorker)
            Dim sTestnameCleanup As String
            ' Read before anything else can throw, so the Catch below can name the tests in its
            ' message.
            cTestID = mdicWorkersTestName(worker)

            sTestnameCleanup = cTestID
            ' Worked example: ",A,B," loses its leading comma, then its trailing one, giving
            ' "A,B", which splits into {"A","B"}.
            If sTestnameCleanup.StartsWith(",") Then sTestnameCleanup = sTestnameCleanup.Substring(1)
            If sTestnameCleanup.EndsWith(",") Then sTestnameCleanup = sTestnameCleanup.Substring(0, sTestnameCleanup.Length - 1)
            Dim sTests() As String = sTestnameCleanup.Split(","c)

            'e.Error Is nothing unless there's some sort of error in the async call.
            If e.Error IsNot Nothing Then
                'an error occurred, stop processing, and give the user the error message.
                For Each itest In sTests
                    ' Drops any column for a failed test, so no partial or stale values stay
                    ' visible.
                    If dgv.Columns.Contains(itest) Then
                        dgv.Columns.Remove(itest)
                    End If
                Next
                ' Collected here and shown as one message by FinishedLoadingGrid after all workers
                ' finish.
                lstThreadsWithErrors.Add(cTestID) 'add to queued list of errors to display later
                ' Tags the exception with the date range and tests before it is logged, so the
                ' saved log entry carries that context.
                e.Error.Data.Add("Start", mdtStart.ToString)
                e.Error.Data.Add("End", mdtEnd.ToString)
                e.Error.Data.Add("TESTS", cTestID)
                Dim iretch As Integer
                Try
                    ' A failure while saving the log is ignored, so the cleanup and the completion
                    ' check below still run.
                    iretch = ServiceAgents.Instance.SystemServicesAgent.SaveExceptionLog(New WIC.Common.ExceptionLog(e.Error))
                Catch ex As Exception
                End Try
            End If
            ' Must happen for every outcome; otherwise the count check below never reaches zero
            ' and FinishedLoadingGrid is never called.
            mdicWorkersTestName.Remove(worker)
            worker.Dispose()
            ' Only a successful run that returned data fills the grid. A run with no error and no
            ' result just counts as finished.
            If e.Error Is Nothing AndAlso e.Result IsNot Nothing Then
                For Each itest In sTests
                    ' A name is removed only where the label text surrounds it with single spaces
                    ' on both sides. Update and Refresh repaint the label at once, while this
                    ' handler still holds the UI thread.
                    lblRiskCalculations.Text = lblRiskCalculations.Text.Replace(" " & itest & " ", "") 'remove the test name from the list
                    lblRiskCalculations.Update()
                    lblRiskCalculations.Refresh()
                    ' Records the tests in the order they completed, each followed by a comma.
                    sFinishOrder &= itest & ","
                    If Not dgv.Columns.Contains(itest) Then
                        Dim CalcColumn As New DataGridViewColumn
                        CalcColumn.Name = itest
                        CalcColumn.HeaderText = itest
                        CalcColumn.CellTemplate = New DataGridViewTextBoxCell
                        CalcColumn.SortMode = DataGridViewColumnSortMode.Automatic
                        ' The Tag drives SortColumns. Example: with mFirstTipColumn 5 and
                        ' SortOrder 3, Tag is 8. The column then sorts after an untagged column at
                        ' display index 7 and before one at 9. A test missing from
                        ' mdicCriteriasByTip throws here, and the Catch reports it with the test
                        ' names.
                        CalcColumn.Tag = mFirstTipColumn + mdicCriteriasByTip(itest).SortOrder
                        CalcColumn.Width = 50
                        CalcColumn.DefaultCellStyle.Format = mdicCriteriasByTip(itest).ValueFormat
                        CalcColumn.MinimumWidth = 30
                        dgv.Columns.Add(CalcColumn)
                        dgv.Columns(itest).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ' Called after each new column, so the grid order stays correct while
                        ' other workers are still running.
                        SortColumns()
                    End If
                    Dim myvendorids As WIC.Vendor.dsVendorHighRiskResults = DirectCast(e.Result, WIC.Vendor.dsVendorHighRiskResults)
                    Dim FlaggedRows As New List(Of DataGridViewRow)
                    If myvendorids IsNot Nothing Then
                        For Each idr As WIC.Vendor.dsVendorHighRiskResults.ResultsRow In myvendorids.Results.Rows
                            ' A result set can hold rows for several tests, so only rows for the
                            ' current test are applied.
                            If idr.TIP <> itest Then Continue For
                            ' Results for vendors that have no grid row are skipped.
                            If mRows.ContainsKey(idr.VendorID) Then
                                If idr.IsValueNull = False Then
                                    mRows(idr.VendorID).Cells(idr.TIP).Value = idr.Value
                                Else
                                    ' A null value still counts as returned; the cell gets the
                                    ' criterion's default value.
                                    mRows(idr.VendorID).Cells(idr.TIP).Value = mdicCriteriasByTip(itest).DefaultValue
                                End If
                                FlaggedRows.Add(mRows(idr.VendorID))

                            End If
                        Next
                    End If
                    ' Every row that got no result for this test is set to the default, so the
                    ' column never has blank cells.
                    For Each idr In mRows.Values
                        If Not FlaggedRows.Contains(idr) Then
                            idr.Cells(itest).Value = mdicCriteriasByTip(itest).DefaultValue
                        End If
                    Next
                Next
            End If
            ' No workers remain, so every test has either filled its column or been recorded as
            ' failed.
            If mdicWorkersTestName.Count = 0 Then
                'finished
                FinishedLoadingGrid()
            End If

        Catch ex As Exception
            ' Wraps the error with the test names when they are known. A failure before cTestID is
            ' set is reported as it is.
            If cTestID <> "" Then
                HandleException(New System.Exception("Analysis failed for test(s) " & cTestID & ".", ex), Me.Text)
            Else
                HandleException(ex, Me.Text)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The analysis on the vendors has finished
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FinishedLoadingGrid()
        ' Filters, column order and risk scores are applied before the message box, so the grid is
        ' final when the user is told the analysis is done.
        lblRiskCalculations.Visible = False
        ApplyFilters()
        SortColumns()
        CalculateRiskScore()
        Me.Cursor = Cursors.Default
        Dim sErrors As String = ""
        ' Entries are raw worker test strings. Example: ",A,B," and ",C," each lose their leading
        ' comma and join as "A,B,C,". The final trailing comma is then cut, giving "A,B,C".
        If lstThreadsWithErrors.Count > 0 Then
            sErrors = vbNewLine & "High Risk Indicator(s): "
            For Each iTest In lstThreadsWithErrors
                If iTest.StartsWith(",") Then iTest = iTest.Substring(1)
                sErrors &= iTest
            Next
            If sErrors.EndsWith(",") Then sErrors = sErrors.Substring(0, sErrors.Length - 1)
            sErrors &= " completed with errors."
        End If
        dgv.Refresh()
        dgv.Enabled = True
        dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        dgv.AllowUserToResizeColumns = False
        ' Shown on every completion; sErrors is empty when no test failed.
        MsgBox("The analysis is complete." & vbNewLine & sErrors, MsgBoxStyle.Information, Me.Text)
        ' The date pickers are unlocked only when dates are not locked and the saved-analysis
        ' checkbox is clear.
        If mLockDates = False And chkTIPAnalysis.Checked = False Then
            uccEndDate.Enabled = True
        End If
        If mLockDates = False And chkTIPAnalysis.Checked = False Then
            uccStartDate.Enabled = True
        End If
        chkTIPAnalysis.Enabled = True

        btnInvestigate.Enabled = True
        btnViewDetails.Enabled = True
        btnSaveResults.Enabled = True
        btnExport.Enabled = True
        grpFilter.Enabled = True
        btnOK.Enabled = True

        ' This branch overrides some of the enablement set just above. From an investigation, the
        ' peer group resets to its first entry and the filter group stays disabled.
        chkTIPAnalysis.Enabled = (Not mFromInvestigation)
        If mFromInvestigation Then
            'se the index of the peer group combobox to all
            cbPeerGroups.SelectedIndex = 0
            btnInvestigate.Visible = True
            btnViewDetails.Enabled = True
            grpFilter.Enabled = False
            btnOK.Enabled = True
            btnCancel.Enabled = True
        Else
            btnViewDetails.Enabled = True
            grpFilter.Enabled = True
            btnOK.Enabled = True
            chkTIPAnalysis.Enabled = True
        End If
        ' A preloaded vendor ID of "-1" enables the random button. ButtonEnablement runs next and
        ' sets btnRandom, btnExport and btnViewDetails again from the row count, so its rules win
        ' for those three.
        If mPreloadedVendorid = "-1" Then
            btnRandom.Enabled = True
        Else
            btnRandom.Enabled = False
        End If
        ButtonEnablement()
        ' Resets both the form's cursor and the application-wide current cursor.
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Ticks a cell for each manual vendor/criterion pair the service returns for the given
    ''' criterion list. The column is found through mdicCriteriasByID, from criterion ID to Tip. A
    ''' vendor missing from mRows, or an unknown ID, throws.
    ''' </summary>
    Private Sub LoadManualValues(ByVal sManualCrits As String)
        If sManualCrits.EndsWith(",") Then sManualCrits = sManualCrits.Substring(0, sManualCrits.Length - 1)
        Dim mgrs As WIC.Vendor.HighRiskCriteriaVendorManualSets
        mgrs = ServiceAgents.Instance.VendorServicesAgent.GetHighRiskCriteriaVendorManualSets(sManualCrits)
        If mgrs IsNot Nothing Then ' There are records to import
            For Each drVal As WIC.Vendor.HighRiskCriteriaVendorManualSet In mgrs
                mRows(drVal.VENDORID).Cells(mdicCriteriasByID(drVal.HighRiskCriteriaID).Tip).Value = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the criteria dictionaries from the fiscal year's criteria, then makes one column
    ''' per distinct Tip among the saved results and fills it like a worker result. It ends with
    ''' FinishedLoadingGrid, just as a completed analysis does.
    ''' </summary>
    Private Sub LoadGridFromSavedData()
        Dim myResults As WIC.Vendor.dsVendorHighRiskResults = Nothing
        Dim myCriteria As System.Data.DataSet = Nothing
        Dim dr As System.Data.DataRow = Nothing
        Dim i As Integer = 0
        Dim szTests As String = ""
        Dim sTest() As String
        Dim HighRiskCriteria As WIC.Vendor.HighRiskCriteria
        Try
            myCriteria = ServiceAgents.Instance.VendorServicesAgent.GetHighRiskFiscalYearCriteria(lblTIPAnalysisFiscalYear.Text)

            ' Cleared so criteria from an earlier fiscal year cannot linger. When a Tip or ID
            ' repeats, the first row read is kept.
            mdicCriteriasByTip.Clear()
            mdicCriteriasByID.Clear()
            For i = 0 To myCriteria.Tables(0).Rows.Count - 1 'load the dictionaries to accomodate the stored procedure.
                HighRiskCriteria = New WIC.Vendor.HighRiskCriteria
                ' The database stores flags as "Y"; any other value, including null, becomes
                ' False.
                If myCriteria.Tables(0).Rows(i)("AutoAssign").ToString = "Y" Then
                    HighRiskCriteria.AutoAssign = True
                Else
                    HighRiskCriteria.AutoAssign = False
                End If
                HighRiskCriteria.DefaultValue = Convert.ToDecimal(myCriteria.Tables(0).Rows(i)("DefaultValue"))
                HighRiskCriteria.Description = myCriteria.Tables(0).Rows(i)("Description").ToString
                HighRiskCriteria.Description2 = myCriteria.Tables(0).Rows(i)("Description2").ToString
                HighRiskCriteria.Factor = Convert.ToDecimal(myCriteria.Tables(0).Rows(i)("Factor"))
                HighRiskCriteria.HighRiskCriteriaID = Convert.ToInt32(myCriteria.Tables(0).Rows(i)("HighRiskCriteriaID"))
                If myCriteria.Tables(0).Rows(i)("Include").ToString = "Y" Then
                    HighRiskCriteria.Include = True
                Else
                    HighRiskCriteria.Include = False
                End If
                HighRiskCriteria.Name = myCriteria.Tables(0).Rows(i)("Name").ToString
                HighRiskCriteria.Operator = myCriteria.Tables(0).Rows(i)("Operator").ToString
                HighRiskCriteria.SortOrder = Convert.ToInt32(myCriteria.Tables(0).Rows(i)("SortOrder"))
                HighRiskCriteria.Tip = myCriteria.Tables(0).Rows(i)("Tip").ToString
                HighRiskCriteria.Value = Convert.ToDecimal(myCriteria.Tables(0).Rows(i)("Value"))
                HighRiskCriteria.ValueFormat = myCriteria.Tables(0).Rows(i)("ValueFormat").ToString
                If Not mdicCriteriasByTip.ContainsKey(HighRiskCriteria.Tip) Then
                    mdicCriteriasByTip.Add(HighRiskCriteria.Tip, HighRiskCriteria)
                End If
                If Not mdicCriteriasByID.ContainsKey(HighRiskCriteria.HighRiskCriteriaID) Then
                    mdicCriteriasByID.Add(HighRiskCriteria.HighRiskCriteriaID, HighRiskCriteria)
                End If
            Next
            myResults = ServiceAgents.Instance.VendorServicesAgent.GetSavedHighRiskValues(lblTIPAnalysisFiscalYear.Text)
            'load all unique TIP names...
            For i = 0 To myResults.Tables(0).Rows.Count - 1
                dr = myResults.Tables(0).Rows(i)
                ' Builds a comma list of distinct Tips in first-seen order. Example: rows A, B, A
                ' give "A,B,", trimmed to "A,B".
                If szTests.IndexOf(dr("Tip").ToString() & ",") < 0 Then
                    szTests = szTests & dr("Tip").ToString() & ","
                End If
            Next
            If szTests.EndsWith(",") Then szTests = szTests.Substring(0, szTests.Length - 1)
            sTest = szTests.Split(","c)
            For Each itest In sTest
                If Not dgv.Columns.Contains(itest) Then
                    Dim CalcColumn As New DataGridViewColumn
                    CalcColumn.Name = itest
                    CalcColumn.HeaderText = itest
                    CalcColumn.CellTemplate = New DataGridViewTextBoxCell
                    CalcColumn.SortMode = DataGridViewColumnSortMode.Automatic
                    CalcColumn.Tag = mFirstTipColumn + mdicCriteriasByTip(itest).SortOrder
                    CalcColumn.Width = 50
                    CalcColumn.DefaultCellStyle.Format = mdicCriteriasByTip(itest).ValueFormat
                    CalcColumn.MinimumWidth = 30
                    dgv.Columns.Add(CalcColumn)
                    dgv.Columns(itest).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    SortColumns()
                End If
                Dim FlaggedRows As New List(Of DataGridViewRow)
                If myResults Is Nothing = False Then
                    For Each idr As WIC.Vendor.dsVendorHighRiskResults.ResultsRow In myResults.Results.Rows
                        If idr.TIP <> itest Then Continue For
                        If mRows.ContainsKey(idr.VendorID) Then
                            If idr.IsValueNull = False Then
                                mRows(idr.VendorID).Cells(idr.TIP).Value = idr.Value
                            Else
                                mRows(idr.VendorID).Cells(idr.TIP).Value = mdicCriteriasByTip(itest).DefaultValue
                            End If

                            FlaggedRows.Add(mRows(idr.VendorID))
                        End If
                    Next
                End If
                'set the remaining rows to the default value for the criteria
                For Each ir As DataGridViewRow In mRows.Values
                    If Not FlaggedRows.Contains(ir) Then 'this criteria wasn't selected for the vendor..
                        ir.Cells(itest).Value = mdicCriteriasByTip(itest).DefaultValue
                    End If
                Next
            Next
            ' Read by ButtonEnablement, which enables the criteria button only after saved data
            ' has been loaded.
            mLoadedFromSavedData = True
        Catch ex As Exception
            ' The error goes to the caller, and FinishedLoadingGrid runs only when the load
            ' succeeded.
            Throw
        End Try
        Me.FinishedLoadingGrid()
    End Sub

    Private Sub LoadFiscalYears()
        Dim dt As New System.Data.DataTable
        Dim szFiscalYear As String = ""
        Try
            Dim ifiscalCurrent As Integer
            Dim ifiscalNext As Integer
            Dim szcurrent As String
            Dim sznext As String
            ' The year used as "current" is one more than the value returned here. If it returns
            ' N, the list starts with N+2, then N+1.
            szcurrent = WIC.LocalCache.BusinessRules.GetFederalFiscalYear(Date.Now)
            ifiscalCurrent = Convert.ToInt32(szcurrent) + 1
            szcurrent = ifiscalCurrent.ToString
            mCurrentFiscalYear = szcurrent
            ifiscalNext = Convert.ToInt32(szcurrent) + 1
            sznext = ifiscalNext.ToString
            mFiscalYearsSaved = ServiceAgents.Instance.VendorServicesAgent.GetHighRiskFiscalYears()
            dt.Columns.Add("FiscalYear", GetType(String))
            dt.Rows.Add(sznext)
            dt.Rows.Add(szcurrent)
            Dim ixTot As Integer
            If mFiscalYearsSaved IsNot Nothing AndAlso mFiscalYearsSaved.Tables.Count > 0 Then
                For ixTot = 0 To mFiscalYearsSaved.Tables(0).Rows.Count - 1
                    szFiscalYear = mFiscalYearsSaved.Tables(0).Rows(ixTot).Item("FiscalYear").ToString
                    ' Saved years are appended after those two, skipping both so no year is listed
                    ' twice.
                    If szFiscalYear <> szcurrent And szFiscalYear <> sznext Then dt.Rows.Add(szFiscalYear)
                Next
            End If
        Catch ex As Exception
            ' Errors are reported to the user instead of thrown, so the form can still open.
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the visible columns and visible rows into a string DataTable and hands it to
    ''' DatasetExcelConversion, which writes the file. Column names are the header texts with spaces
    ''' changed to underscores, so "Vendor ID" becomes "Vendor_ID".
    ''' </summary>
    Sub ConvertDgvToFile(ByVal dgv As DataGridView, ByVal ColumnsToLock() As String, ByVal RowNumsToLock() As Integer, ByVal FileName As String, ByRef bOpen As Boolean, Optional ByVal bHideHiddenRows As Boolean = False)
        Dim dt As New System.Data.DataTable
        Dim ConvertDS As DatasetExcelConversion
        'Load dt with rows and columns of DGV with colors
        Dim ColumnsSorted As List(Of DataGridViewColumn) = (From c As DataGridViewColumn In dgv.Columns Order By c.DisplayIndex Ascending Select c Distinct).ToList
        For ix As Integer = 0 To ColumnsSorted.Count - 1
            'Only add visible columns
            Dim col As DataGridViewColumn = ColumnsSorted(ix)
            If col.Visible Then
                Dim dc As New System.Data.DataColumn(col.HeaderText.Replace(" ", "_"), GetType(String))
                dt.Columns.Add(dc)
            End If
        Next

        For Each row As DataGridViewRow In dgv.Rows
            ' Rows hidden by the filters, and the new-row placeholder, are always left out.
            If row.Visible = False OrElse row.IsNewRow Then Continue For
            Dim r As System.Data.DataRow = dt.NewRow
            For Each col As DataGridViewColumn In dgv.Columns
                If col.Visible Then

                    ' The ID columns are exported as raw text with the "@" text format, so their
                    ' values are not turned into numbers. The format key is the column's position
                    ' in the exported table plus one. mFormats is kept between exports,
                    ' and each key is added only once.
                    If col.HeaderText.Replace(" ", "_") = "Vendor_ID" Or col.HeaderText.Replace(" ", "_") = "Stamp_Number" Then
                        If row.Cells(col.Name).Value Is Nothing Then
                            r(col.HeaderText.Replace(" ", "_")) = ""
                            'set the vendor ids to be text fields..
                            If mFormats.ContainsKey(dt.Columns(col.HeaderText.Replace(" ", "_")).Ordinal + 1) = False Then
                                mFormats.Add(dt.Columns(col.HeaderText.Replace(" ", "_")).Ordinal + 1, "@")
                            End If
                        Else
                            r(col.HeaderText.Replace(" ", "_")) = row.Cells(col.Name).Value.ToString
                            'set the vendor ids to be text fields..
                            If mFormats.ContainsKey(dt.Columns(col.HeaderText.Replace(" ", "_")).Ordinal + 1) = False Then
                                mFormats.Add(dt.Columns(col.HeaderText.Replace(" ", "_")).Ordinal + 1, "@")
                            End If
                        End If
                    Else
                        If row.Cells(col.Name).Value Is Nothing Then
                            r(col.HeaderText.Replace(" ", "_")) = ""
                        Else
                            ' Other columns export the formatted text, so each test column's
                            ' ValueFormat appears in the file just as it does on screen.
                            r(col.HeaderText.Replace(" ", "_")) = row.Cells(col.Name).FormattedValue
                        End If
                    End If
                End If
            Next
            dt.Rows.Add(r)
        Next

        ConvertDS = New DatasetExcelConversion
        ' Only the columns listed in mFormats are forced to text; the other columns keep their own
        ' format.
        ConvertDS.DefaultAllFormatsToText = False
        ConvertDS.Formats = mFormats
        ConvertDS.ConvertDataSetToFile(dt, ColumnsToLock, RowNumsToLock, FileName, bOpen)
    End Sub

    Private Sub ButtonEnablement()
        If dgv.Rows.Count > 0 Then
            btnExport.Enabled = True
        Else
            btnExport.Enabled = False
        End If

        ' The criteria button needs rows, the saved-analysis checkbox ticked, and grid data that
        ' came from LoadGridFromSavedData.
        If dgv.Rows.Count > 0 And chkTIPAnalysis.Checked And mLoadedFromSavedData Then
            btnCriteria.Enabled = True
        Else
            btnCriteria.Enabled = False
        End If

        If dgv.Rows.Count > 0 Then
            btnViewDetails.Enabled = True
        Else
            btnViewDetails.Enabled = False
        End If

        If dgv.Rows.Count > 0 Then
            btnRandom.Enabled = True
        Else
            btnRandom.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' DisplayIndex is renumbered 0..n-1, ordering test columns by their Tag and other columns by
    ''' their current display index.
    ''' </summary>
    Private Sub SortColumns()
        ' Ties on the sort key keep their current relative order because DisplayIndex is the
        ' second key.
        Dim ColumnsSorted As List(Of DataGridViewColumn) = (From c As DataGridViewColumn In dgv.Columns Order By If(TypeOf c.Tag Is Integer, CInt(c.Tag), c.DisplayIndex) Ascending, c.DisplayIndex Ascending Select c Distinct).ToList
        For ix As Integer = 0 To ColumnsSorted.Count - 1
            ' Assigning from 0 upward works: each move only shifts columns at or after ix, so
            ' columns already placed stay where they are.
            ColumnsSorted(ix).DisplayIndex = ix
        Next
    End Sub

    Private Sub GroupBox2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.DoubleClick

    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick

    End Sub

    Private Sub cmnuDgv_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmnuDgv.Opening

    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click

        Try

            Dim szFileName As String = "" 'vendor file name

            Dim ConvertDS As DatasetExcelConversion = New DatasetExcelConversion

            ' Nothing is exported when the dialog is cancelled.
            If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                ' Passes no locked columns or rows, and True for bOpen.
                ConvertDgvToFile(dgv, {}, {}, SaveFileDialog1.FileName, True)
                System.Windows.Forms.Cursor.Current = Cursors.Default
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub


    Private Sub btnCriteria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCriteria.Click
        Try

            ' Opens the criteria editor modally in update mode for the fiscal year on display, and
            ' disposes it once it closes.
            Dim frm As New frmHiRisk_Critera("")
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.Mode = FormModeTypeEnum.Update

            frm.FiscalYear = lblTIPAnalysisFiscalYear.Text
            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Runs in Finally, so the cursor is reset even when opening the editor fails.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
