' Scores each vendor row in the high-risk analysis grid against the loaded criteria, colours the
' cells, and saves the results through the vendor service. btnCalc_Click validates the date range,
' rebuilds the vendor rows, and then either loads a saved run or reloads the criteria and calls
' InitThreads. InitThreads starts one BackgroundWorker per auto-assigned test, and Worker_DoWork
' fetches that test's values from the service. CalculateRiskScore walks the grid and fills
' mdicFail and mVendorResults through CreateAnalysisDetail, and CommitAnalysisResults later reads
' those entries and mRows back. ShowCriteria edits a criterion and reruns the scoring in place.
Imports DRALENIA.BPDS.Windows.Forms

Imports WIC.Common
Imports WIC.Shared.Configuration
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.Local.Cache
Imports WIC.Participant
Imports WIC.Shared
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.Windows.Common
Imports System.Threading

Partial Public Class frmHiRisk_Analysis
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Totals the factors of every criterion that a row trips. If a row trips two criteria with
    ''' factors 2 and 3, RiskScore is 5, and with a "TOT" value of 4 the row counts as high risk.
    ''' Every column from mFirstTipColumn to the end must be a key in mdicCriteriasByTip, or the
    ''' lookup throws.
    ''' </summary>
    Private Sub CalculateRiskScore()
        ' mdicFail and mVendorResults are rebuilt on each run, so scoring the same grid twice does
        ' not stack entries. Dictionary.Add would throw if two grid rows shared a vendor ID.
        Me.mdicFail.Clear()

        Dim cntFail As Integer = 0
        Dim iRowCount As Integer = 0

        Me.mVendorResults = New System.Collections.Generic.Dictionary(Of String, WIC.Vendor.HighRiskAnalysisResultsDetails)

        Dim drv As DataGridViewRow
        For Each drv In Me.dgv.Rows
            Dim vID As String = drv.Cells(frmHiRisk_Analysis.dgvCols.VendorID.Name).Value.ToString
            Dim RiskScore As Decimal = 0
            Dim FailLst As New List(Of String)
            ' mDetails is a form field that is replaced for each row. Its new instance is the
            ' value stored under the vendor ID and later read by CreateAnalysisDetail.
            mDetails = New WIC.Vendor.HighRiskAnalysisResultsDetails
            Me.mVendorResults.Add(vID, mDetails)


            Dim i As Integer
            For i = mFirstTipColumn To (Me.dgv.Columns.Count - 1)

                Dim ColTip As String = Me.dgv.Columns(i).Name
                Dim cHR As WIC.Vendor.HighRiskCriteria = Me.mdicCriteriasByTip(ColTip)
                ' Stays 0 unless this criterion is tripped, so every criterion still gets a detail
                ' entry, and untripped ones record a zero score.
                Dim DetailFactor As Decimal = 0

                If Me.mdicCriteriasByTip(ColTip).AutoAssign = True Then
                    ' An auto-assigned column with no value is left unscored and centred in plain
                    ' colours.
                    If drv.Cells(i).Value Is Nothing Then
                        Dim NullStyle As New DataGridViewCellStyle
                        NullStyle.BackColor = Color.White
                        NullStyle.ForeColor = Color.Black
                        NullStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        drv.Cells(i).Style = NullStyle
                    Else
                        Dim ColTipValue As Decimal
                        ' Val reads the leading numeric part of the cell text, so "12abc" scores
                        ' as 12.
                        ColTipValue = Val(drv.Cells(i).Value)
                        Dim bColTipExceeds As Boolean = False
                        ' The criterion's operator text decides the comparison against its
                        ' threshold. Any text other than the four listed throws and ends the whole
                        ' scoring pass.
                        Select Case cHR.Operator
                            Case ">"
                                bColTipExceeds = (ColTipValue > cHR.Value)
                            Case "<"
                                bColTipExceeds = (ColTipValue < cHR.Value)
                            Case ">="
                                bColTipExceeds = (ColTipValue >= cHR.Value)
                            Case "<="
                                bColTipExceeds = (ColTipValue <= cHR.Value)
                            Case Else
                                Throw New Exception("Invalid Operator: " & cHR.Operator)
                        End Select

                        If bColTipExceeds = True Then

                            ' A tripped auto criterion adds its factor, highlights the cell, and
                            ' records the tip in this vendor's fail list.
                            RiskScore += cHR.Factor
                            Dim HighLightStyle As New DataGridViewCellStyle
                            HighLightStyle.BackColor = Me.mHighLightColor
                            HighLightStyle.ForeColor = Me.mHighLightForeColor
                            HighLightStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            drv.Cells(i).Style = HighLightStyle
                            FailLst.Add(cHR.Tip)
                            DetailFactor = cHR.Factor
                        Else
                            Dim NoHighlightStyle As New DataGridViewCellStyle
                            NoHighlightStyle.BackColor = Color.White
                            NoHighlightStyle.ForeColor = Color.Black
                            NoHighlightStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            drv.Cells(i).Style = NoHighlightStyle
                        End If


                    End If
                ElseIf drv.Cells(i).Value IsNot Nothing AndAlso IsNumeric(drv.Cells(i).Value.ToString) Then
                    'manual value, props column
                    Dim NoHighlightStyle As New DataGridViewCellStyle
                    ' A numeric value in a manual column is shown right-aligned and never adds to
                    ' the score.
                    NoHighlightStyle.BackColor = Color.White
                    NoHighlightStyle.ForeColor = Color.Black
                    NoHighlightStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    drv.Cells(i).Style = NoHighlightStyle
                ElseIf CBool(drv.Cells(i).Value) = True Then
                    'manual value, include column, value=true
                    RiskScore += cHR.Factor
                    ' A manual checkbox column that converts to True counts the same way as a
                    ' tripped auto criterion. CBool of an empty cell gives False, so an empty cell
                    ' falls to the Else branch.
                    Dim HighLightStyle As New DataGridViewCellStyle
                    HighLightStyle.BackColor = Me.mHighLightColor
                    HighLightStyle.ForeColor = Me.mHighLightForeColor
                    HighLightStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    drv.Cells(i).Style = HighLightStyle
                    FailLst.Add(cHR.Tip)
                    DetailFactor = cHR.Factor
                Else
                    Dim NoHighlightStyle As New DataGridViewCellStyle
                    NoHighlightStyle.BackColor = Color.White
                    NoHighlightStyle.ForeColor = Color.Black
                    NoHighlightStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    drv.Cells(i).Style = NoHighlightStyle
                End If

                'any column manipulated, create analysis detail
                Me.CreateAnalysisDetail(cHR, vID, DetailFactor)

            Next


            ' Records the tips that failed for this vendor, which may be an empty list, keyed by
            ' vendor ID.
            Me.mdicFail.Add(vID, FailLst)
            drv.Cells(frmHiRisk_Analysis.dgvCols.RiskScore.Name).Value = RiskScore
            iRowCount += 1

            'qualifies for high risk
            If RiskScore > Me.mdicCriteriasByTip("TOT").Value Then
                cntFail += 1
                Dim HighLightStyle As New DataGridViewCellStyle
                HighLightStyle.BackColor = Me.mHighLightColor
                HighLightStyle.ForeColor = Me.mHighLightForeColor
                HighLightStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                HighLightStyle.Format = "#,##0.##"
                drv.Cells(frmHiRisk_Analysis.dgvCols.RiskScore.Name).Style = HighLightStyle
            Else
                Dim NoHighlightStyle As New DataGridViewCellStyle
                NoHighlightStyle.BackColor = Color.White
                NoHighlightStyle.ForeColor = Color.Black
                NoHighlightStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                NoHighlightStyle.Format = "#,##0.##"
                drv.Cells(frmHiRisk_Analysis.dgvCols.RiskScore.Name).Style = NoHighlightStyle
            End If
        Next

        Me.lblVendorsNum.Text = iRowCount.ToString
        Me.lblHiRiskNum.Text = cntFail.ToString
        ' The backslash makes the percent sign literal, so Format does not multiply a second time.
        ' For example, 3 high-risk vendors out of 40 gives 7.5, shown as "07.5%".
        Me.lblHiRiskPerc.Text = Format((cntFail / iRowCount) * 100, "00.0\%")
        ' Stamps the time of this scoring pass, which CommitAnalysisResults saves as the analysis
        ' date.
        mAnalysisDate = DateTime.Now

    End Sub

    ''' <summary>
    ''' Opens the criteria editor for the criterion column under the selected cell. If the dialog is
    ''' not cancelled, it reloads the criteria, reorders the columns and rescores the grid without
    ''' refetching data. Viewing requires Modify access to the High Risk Vendor Criteria feature.
    ''' </summary>
    Private Sub ShowCriteria()
        Try
            'Security check 
            If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.HighRiskVendorCriteria) = False) Then
                MsgBox("You do not have sufficient permission to view High Risk Vendor Criteria. Please contact your supervisor.", MsgBoxStyle.Exclamation, "View High Risk Vendor Criteria")
                Exit Sub
            End If
            Dim ColName As String = ""

            If Me.dgv.SelectedCells.Count > 0 Then
                ColName = Me.dgv.Columns(Me.dgv.SelectedCells.Item(0).ColumnIndex).Name
            End If

            ' The identity columns are not criteria, so selecting one of them, or nothing at all,
            ' stops here.
            If ColName = "" OrElse ColName = dgvCols.Vendor.Name OrElse ColName = dgvCols.VendorID.Name OrElse ColName = dgvCols.StampNumber.Name Then
                MsgBox("You must select a high risk criterion to edit.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            If ColName = dgvCols.RiskScore.Name Then
                ' The risk score column stands for the overall threshold, which is stored under
                ' the tip "TOT".
                ColName = "TOT"
            End If

            Dim frm As New frmHiRisk_Critera(ColName)
            frm.StartPosition = FormStartPosition.CenterScreen
            Dim res As DialogResult = frm.ShowDialog

            If res <> System.Windows.Forms.DialogResult.Cancel Then
                Me.LoadCriterias()
                ' Criteria can change their sort order in the editor, so the column positions are
                ' refreshed before rescoring.
                ResortColumns()
                Me.btnCalc.Enabled = True

                Me.CalculateRiskScore()
            End If
            ' Runs only when nothing has thrown. On an exception the dialog is left to the Catch
            ' block, and the Finally block resets the cursor in every case.
            frm.Dispose()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites the tag of each criterion column to mFirstTipColumn plus that criterion's
    ''' SortOrder, then calls SortColumns. Columns that are not criteria keep their tags.
    ''' </summary>
    Private Sub ResortColumns()
        'assign new tag (new sortorder)

        For Each dgvc As DataGridViewColumn In Me.dgv.Columns
            Dim Name As String = dgvc.Name
            If Me.mdicCriteriasByTip.ContainsKey(Name) Then

                dgvc.Tag = mFirstTipColumn + Me.mdicCriteriasByTip(Name).SortOrder
            End If
        Next

        Me.SortColumns()

    End Sub



    ''' <summary>
    ''' Builds a snapshot of one criterion's settings, together with the factor the vendor earned
    ''' from it, and appends it to that vendor's entry in mVendorResults. CalculateRiskScore must
    ''' already have created the vendor's entry, or the Item lookup throws.
    ''' </summary>
    Private Sub CreateAnalysisDetail(ByVal crit As WIC.Vendor.HighRiskCriteria, ByVal vendorID As String, ByVal riskScore As Decimal)
        Dim dtl As New WIC.Vendor.HighRiskAnalysisResultsDetail
        dtl.HighRiskCriteriaID = crit.HighRiskCriteriaID
        dtl.AutoAssign = crit.AutoAssign
        dtl.Factor = crit.Factor
        dtl.Value = crit.Value
        dtl.Operator = crit.Operator
        dtl.Include = crit.Include
        dtl.RiskScore = riskScore

        CType(Me.mVendorResults.Item(vendorID), ArrayList).Add(dtl)
    End Sub

    ''' <summary>
    ''' Saves the current scoring as one summary row plus one detail row per vendor and criterion.
    ''' The data is sent as a DiffGram XML string to SaveHighRiskAnalysisResults.
    ''' </summary>
    Private Sub CommitAnalysisResults()

        ' A TIP analysis for a fiscal year that is already saved needs confirmation. Answering No
        ' unchecks the box and saves nothing.
        If chkTIPAnalysis.Checked = True AndAlso Not mFiscalYearsSaved Is Nothing Then
            If mFiscalYearsSaved.Tables.Count > 0 Then

                For i = 0 To mFiscalYearsSaved.Tables(0).Rows.Count - 1

                    If mFiscalYearsSaved.Tables(0).Rows(i).Item(0).ToString = Me.lblTIPAnalysisFiscalYear.Text Then
                        If MsgBox("A TIP Analysis run already exists for this fiscal year.  Do you want to override the existing TIP Analysis run for " & Me.lblTIPAnalysisFiscalYear.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.No Then
                            chkTIPAnalysis.Checked = False
                            Exit Sub
                        End If
                    End If
                Next
            End If
        End If

        'Create Data Set
        'Fill Data Set
        'Write data set
        'send data set

        Me.Cursor = Cursors.WaitCursor
        Dim ds As New WIC.Vendor.dsHighRiskAnalysisResults
        Dim drAnalysisSummary As WIC.Vendor.dsHighRiskAnalysisResults.AnalysisSummaryRow
        drAnalysisSummary = ds.AnalysisSummary.NewAnalysisSummaryRow
        ' The row is added before its fields are set. The typed row object is the same one the
        ' table holds, so the later assignments still land in the dataset.
        ds.AnalysisSummary.Rows.Add(drAnalysisSummary)

        drAnalysisSummary.AnalysisDate = mAnalysisDate
        drAnalysisSummary.StartDate = mdtStart
        drAnalysisSummary.EndDate = mdtEnd
        drAnalysisSummary.FiscalYear = lblTIPAnalysisFiscalYear.Text

        ' Stored as the single letter "Y" or "N" rather than a Boolean.
        If Me.chkTIPAnalysis.Checked = True Then
            drAnalysisSummary.TipAnalysis = "Y"
        Else
            drAnalysisSummary.TipAnalysis = "N"
        End If

        ' Every detail collected by CreateAnalysisDetail becomes a row, so each vendor gets one
        ' row per criterion column, including untripped ones.
        For Each vID As String In mVendorResults.Keys

            Dim detl As WIC.Vendor.HighRiskAnalysisResultsDetail
            For Each detl In CType(mVendorResults(vID), ArrayList)
                Dim dr As WIC.Vendor.dsHighRiskAnalysisResults.HighRiskAnalysisResultsDetailsRow
                dr = ds.HighRiskAnalysisResultsDetails.NewHighRiskAnalysisResultsDetailsRow
                ds.HighRiskAnalysisResultsDetails.Rows.Add(dr)

                dr.VendorID = vID
                dr.HighRiskCriteriaID = detl.HighRiskCriteriaID

                dr.AutoAssign = detl.AutoAssign
                dr.c_Operator = detl.Operator
                ' The saved value is read back from the grid cell itself. mRows finds the vendor's
                ' row and the criterion ID is mapped back to its tip, which is the column name.
                ' The cell must convert to Decimal.
                dr.Value = CType(Me.mRows(vID).Cells(mdicCriteriasByID(detl.HighRiskCriteriaID).Tip).Value, Decimal)
                dr.Factor = detl.Factor
                dr.Include = detl.Include
                dr.RiskScore = detl.RiskScore

            Next

        Next


        Try
            Dim dst As New WIC.Common.DataSetTranslator
            Dim s As New System.IO.StringWriter
            ' DiffGram mode writes the new rows with their change state, which the service call
            ' receives as a plain string.
            ds.WriteXml(s, XmlWriteMode.DiffGram)
            Dim res As String = s.ToString

            Dim serror As String = ServiceAgents.ServiceInstance.VendorServices.SaveHighRiskAnalysisResults(res)

            ' The service reports failure through the returned string, and CheckForException turns
            ' that into an exception so the Catch block handles it.
            dst.CheckForException(serror)
            s.Dispose()
            ' Reloads the saved fiscal years, so a later save or TIP rerun in the same year
            ' prompts for confirmation.
            Me.LoadFiscalYears()

        Catch ex As Exception
            HandleException(ex, Me.Text)
            MsgBox("An error occurred during the save.  No data was saved. " & ex.Message, MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
            ' The save button is disabled whether or not the save succeeded, so a failed save
            ' needs a new run before it can be retried.
            btnSaveResults.Enabled = False
        End Try

        MsgBox("Analysis results saved.", MsgBoxStyle.Information, Me.Text)
    End Sub


#Region "    Threading   "

    ''' <summary>
    ''' Starts a new analysis after confirmation. It validates the dates, tears down the previous
    ''' run, rebuilds one grid row per eligible vendor, and then either loads saved results or
    ''' starts the worker threads. When opened from an investigation, declining the prompt closes
    ''' the form.
    ''' </summary>
    Private Sub btnCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        If MsgBox("Running the High Risk Analysis may take several minutes to complete. Do you want to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.No Then
            If Me.mFromInvestigation = True Then
                Me.Close()
            End If
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim rules As New DRALENIA.BPDS.Rules()

            ClearHalo()

            If uccStartDate.Text.Trim.Length = 0 Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, "An entry is required for From Date.", "", CType(uccStartDate.Tag, String)))
            End If
            If uccEndDate.Text.Trim.Length = 0 Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, "An entry is required for To Date.", "", CType(uccEndDate.Tag, String)))
            End If
            If rules.Count = 0 Then
                ' The order check runs only when both dates are present, so an empty date box is
                ' reported as missing rather than failing the conversion.
                If CDate(uccStartDate.Value) > CType(uccEndDate.Value, Date) Then
                    rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, "From Date must be less than or equal to To Date.", "", CType(uccStartDate.Tag, String)))
                End If
            End If
            If rules.Count > 0 Then
                ' All failed rules are thrown together as one exception, and HandleException
                ' receives it in the Catch block below.
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If

            Dim bLoadFromData As Boolean = False
            mLoadedFromSavedData = False

            Me.btnCriteria.Enabled = False

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Me.btnCalc.Enabled = False
            mdtStart = CDate(Me.uccStartDate.Value)
            mdtEnd = CDate(Me.uccEndDate.Value)

            Me.lblHiRiskNum.Text = "0"
            Me.lblHiRiskPerc.Text = "0.0%"
            Me.lblHiRiskNum.Text = "0"


            ' Drops the dynamic criterion columns from the last run and keeps the fixed leading
            ' columns. The same truncation is repeated after the rows are cleared.
            Me.dgv.ColumnCount = mFirstTipColumn

            ' Detaching the handlers from the previous run's workers before disposing them keeps a
            ' late completion from writing into the new grid.
            For Each bw As ComponentModel.BackgroundWorker In mdicWorkersTestName.Keys
                RemoveHandler bw.DoWork, AddressOf Worker_DoWork
                RemoveHandler bw.RunWorkerCompleted, AddressOf Worker_RunWorkerCompleted
                bw.Dispose()
            Next
            mdicWorkersTestName.Clear()
            Me.dgv.Rows.Clear()
            mRows.Clear()
            Me.dgv.ColumnCount = mFirstTipColumn

            ' Input is locked while the workers run and is left disabled in this method.
            Me.dgv.Enabled = False
            Me.uccEndDate.Enabled = False
            Me.uccStartDate.Enabled = False

            chkTIPAnalysis.Enabled = False
            lblTIPAnalysisFiscalYear.Enabled = False
            Me.btnRandom.Enabled = False
            Me.btnSaveResults.Enabled = False
            Me.btnExport.Enabled = False
            Me.btnInvestigate.Enabled = False
            Me.btnViewDetails.Enabled = False
            Me.grpFilter.Enabled = False
            Me.btnOK.Enabled = False

            Dim vID As String = Me.cbVendor.SelectedValue.ToString
            ' Vendor ID '0' is excluded, and the rows come back ordered by trade name, which sets
            ' the initial row order.
            Dim vendors() As WIC.Vendor.dsVendorGeographicalAreas.VendorsRow = Me.mdsVendorGeographicalAreas.Tables(1).Select("VendorID <> '0'", "TradeName")
            For Each vendor As WIC.Vendor.dsVendorGeographicalAreas.VendorsRow In vendors
                If UseThisVendor(vendor) = False Then
                    Continue For
                End If

                Dim i As Integer = Me.dgv.Rows.Add
                Dim dr As DataGridViewRow = dgv.Rows(i)
                dr.Cells(dgvCols.VendorID.Name).Value = vendor.VENDORID
                dr.Cells(dgvCols.Vendor.Name).Value = vendor.TRADENAME
                If Not vendor.IsStampNumberNull Then
                    dr.Cells(dgvCols.StampNumber.Name).Value = vendor.StampNumber
                End If

                If Not vendor.IsPeerGroupNull Then
                    dr.Cells(dgvCols.Peergroup.Name).Value = vendor.PeerGroup
                End If

                If Not vendor.IsAREAIDNull Then
                    dr.Cells(dgvCols.AreaID.Name).Value = vendor.AREAID
                End If

                If Not vendor.IsCorporateParentIDNull Then
                    dr.Cells(dgvCols.CorpParentID.Name).Value = vendor.CorporateParentID
                End If

                dr.Cells(dgvCols.RiskScore.Name).Value = 0
                ' With a specific vendor chosen, only "-1" meaning all vendors, the other rows are
                ' hidden but still added and scored, so the totals cover every eligible vendor.
                If vID <> "-1" AndAlso vID <> vendor.VENDORID Then
                    dr.Visible = False
                End If

                ' mRows maps each vendor ID to its grid row. CommitAnalysisResults uses it to read
                ' cell values back by vendor.
                mRows.Add(vendor.VENDORID, dr)


            Next

            Me.SelectSomething()
            cmnuDgv_ViewCriteria.Enabled = True

            'check for rerun
            If chkTIPAnalysis.Checked = True AndAlso lblTIPAnalysisFiscalYear.Text < Me.mCurrentFiscalYear Then
                bLoadFromData = True
            ElseIf chkTIPAnalysis.Checked = True Then
                Dim SavedFiscalYearOK As Boolean = False

                If Not mFiscalYearsSaved Is Nothing Then
                    If mFiscalYearsSaved.Tables.Count > 0 Then

                        For i = 0 To mFiscalYearsSaved.Tables(0).Rows.Count - 1

                            ' The loop keeps scanning after a match, but the flag only ever turns
                            ' True.
                            If mFiscalYearsSaved.Tables(0).Rows(i).Item("FiscalYear").ToString = lblTIPAnalysisFiscalYear.Text Then
                                SavedFiscalYearOK = True
                            End If
                        Next
                    End If
                End If

                If SavedFiscalYearOK = True Then
                    If MsgBox("A High Risk Analysis was previously saved for the selected fiscal year. Do you want to retrieve the saved information?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
                        bLoadFromData = True
                    End If
                End If
            End If

            If bLoadFromData = True Then
                LoadGridFromSavedData()
                cmnuDgv_ViewCriteria.Enabled = False
                Me.btnSaveResults.Enabled = False
                Me.btnExport.Enabled = True
                ButtonEnablement()
            Else
                ' The criteria must be loaded first, because InitThreads reads mHRCriterias to
                ' decide which tests to start.
                Me.LoadCriterias()
                InitThreads()
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            HandleException(ex, Me.Text)
        Finally

        End Try

    End Sub
#End Region

#Region "    Threading   "
    ''' <summary>
    ''' Starts one BackgroundWorker per included auto-assigned criterion, with "TOT" skipped, and
    ''' adds checkbox columns for included manual criteria. Manual values are then loaded. If no
    ''' workers were started, the grid is finished directly, since no completion event will come.
    ''' </summary>
    Private Sub InitThreads()
        mbTimeoutError = False
        mdicWorkersTestName.Clear()

        lstThreadsWithErrors.Clear()
        sFinishOrder = ""
        lblRiskCalculations.Text = "Please wait. Analyzing. "
        lblRiskCalculations.Visible = True
        Dim sNotAutoCriteriaIDs As String = ""
        Dim lstAutoCriterias As New List(Of String)

        For Each cHR As WIC.Vendor.HighRiskCriteria In mHRCriterias
            If cHR.Tip = "TOT" Then
                Continue For
            End If

            If cHR.Include = True Then
                If cHR.AutoAssign = True Then
                    lstAutoCriterias.Add(cHR.Tip)
                Else

                    ' Manual criterion IDs are gathered into a comma-terminated list such as
                    ' "4,7,", which is passed to LoadManualValues.
                    sNotAutoCriteriaIDs &= cHR.HighRiskCriteriaID & ","
                    'Need to make sure this col exists in datagrid
                    If Me.dgv.Columns.Contains(cHR.Tip) = False Then
                        Dim dgvc As New DataGridViewColumn
                        dgvc.Name = cHR.Tip
                        dgvc.HeaderText = cHR.Tip
                        dgvc.CellTemplate = New DataGridViewCheckBoxCell
                        dgvc.SortMode = DataGridViewColumnSortMode.Automatic
                        dgvc.Tag = (mFirstTipColumn + cHR.SortOrder)
                        dgvc.Width = 50
                        Me.dgv.Columns.Add(dgvc)
                        Me.dgv.Columns(cHR.Tip).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        Me.dgv.Columns(cHR.Tip).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End If
                End If
            End If
        Next

        ' F1 and F2 are run as one combined test when both are included. Then O, N and D are each
        ' moved to the front in turn, so D ends up first. For example, [A, F1, F2, O, D] becomes
        ' [D, O, "F1,F2", A].
        If lstAutoCriterias.Contains("F1") AndAlso lstAutoCriterias.Contains("F2") Then
            lstAutoCriterias.Remove("F1")
            lstAutoCriterias.Remove("F2")
            lstAutoCriterias.Insert(0, "F1,F2")
        End If

        If lstAutoCriterias.Contains("O") Then
            lstAutoCriterias.Remove("O")
            lstAutoCriterias.Insert(0, "O")
        End If

        If lstAutoCriterias.Contains("N") Then
            lstAutoCriterias.Remove("N")
            lstAutoCriterias.Insert(0, "N")
        End If

        If lstAutoCriterias.Contains("D") Then
            lstAutoCriterias.Remove("D")
            lstAutoCriterias.Insert(0, "D")
        End If

        ' The semaphore holds 10 slots, so at most 10 workers can be inside Worker_DoWork at once,
        ' and the rest block in WaitOne.
        mTPool = New Semaphore(10, 10)

        For i As Integer = 0 To lstAutoCriterias.Count - 1
            Dim bg As New ComponentModel.BackgroundWorker
            ' The test name is wrapped in commas, for example ",F1,F2,". This same string is the
            ' worker's dictionary value and its argument, which Worker_DoWork compares.
            Dim TestName As String = "," & lstAutoCriterias(i) & ","
            ' The progress label lists each test separated by spaces, so "F1,F2" appears as "F1
            ' F2".
            lblRiskCalculations.Text &= " " & lstAutoCriterias(i).Replace(",", " ") & " "
            bg.WorkerSupportsCancellation = True
            AddHandler bg.DoWork, AddressOf Worker_DoWork
            AddHandler bg.RunWorkerCompleted, AddressOf Worker_RunWorkerCompleted
            ' Each worker is registered before RunWorkerAsync, so the dictionary entry exists when
            ' DoWork looks it up.
            Me.mdicWorkersTestName.Add(bg, TestName)

            bg.RunWorkerAsync(TestName)
        Next


        'need to sort the columns at the thread creation time and recolor. since the columns created are dynamic, the sort order is random each time dgv is resorted. If you want to maintain a default sort order, the columns need to be loaded in the desired default settings each calculation run.
        Me.SortColumns()
        LoadManualValues(sNotAutoCriteriaIDs)

        If Me.mdicWorkersTestName.Count = 0 Then
            FinishedLoadingGrid()
        End If
    End Sub

    ''' <summary>
    ''' Runs on a pool thread and must not touch controls. It fetches the test's values for the
    ''' stored date range and returns the dataset through e.Result. A thrown exception reaches
    ''' RunWorkerCompleted as the event's error rather than crashing the thread.
    ''' </summary>
    Private Sub Worker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        mTPool.WaitOne()
        Dim ds As WIC.Vendor.dsVendorHighRiskResults
        ' The argument string is passed to the service as the name of the test to run.
        ds = ServiceAgents.Instance.VendorServicesAgent.GetHighRiskValues(CType(Me.mdtStart, Date), CType(Me.mdtEnd, Date), e.Argument.ToString)


        'check the unique name (identifier) of worker
        If Me.mdicWorkersTestName(DirectCast(sender, ComponentModel.BackgroundWorker)) <> e.Argument.ToString Then
            ' Confirms that the worker received the argument it was registered with, comparing
            ' against the dictionary entry made in InitThreads.
            Throw New Exception("Test Name Mismatch")
        End If

        e.Result = ds

    End Sub


#End Region


End Class
