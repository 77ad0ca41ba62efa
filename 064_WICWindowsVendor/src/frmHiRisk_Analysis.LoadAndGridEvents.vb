' Sets up and runs the high-risk vendor analysis form. On load it fills the vendor, peer group,
' geographic area and corporate parent filters and loads the risk criteria. It builds the grid and
' restores saved highlight colors. Grid events control which criterion cells can be edited,
' recalculate the score after a manual edit and sort the grid when a column header is clicked. The
' date pickers limit each other so the start date never passes the end date. OK saves every
' checked manual criterion per vendor, and only staff with full manual-assignment permission can
' do this.
Imports WIC.Excel
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Shared
Imports WIC.Security
Imports WIC.Vendor
Imports WIC.VQS.BusinessObjects
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Windows.Common
Imports WIC.Windows.FoodInstruments
Imports WIC.Utilities
Imports WIC.LocalCache
Imports Infragistics.Win.UltraWinSchedule


Imports System.IO
Imports System.Web.Mail

Imports OpenNETCF.IO.Serial
Imports OpenNETCF.Desktop.Communication


Partial Public Class frmHiRisk_Analysis
    Inherits DRALENIA.BPDS.Windows.Forms.Form


    ''' <summary>
    ''' Load has two paths. With no preloaded vendor ("-1"), it sets up the fiscal-year label and
    ''' the default date range. With a preloaded vendor, it locks the filters and the save and
    ''' export buttons. Both paths then fill the lookup dictionaries and bind the combo boxes. If
    ''' the preloaded vendor has an area, a calculation runs at the end. Any failure goes to
    ''' HandleException, and the wait cursor is always reset.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Dim dsCorpParent As CorporateParents
        Dim peergroup As String

        Dim frmStartDate As DateTime
        Dim frmEndDate As DateTime
        Dim pc As ProcessControl
        Dim fiscalYear As String

        Dim aTranslator As Translator

        Try

            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICWin, HelpIntegration.MainExecutableModeEnum.Normal)
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "27800")

            If mPreloadedVendorid = "-1" Then

                'default the end date to the most recently completed fiscal year's end
                'Explicitly handle rollover to the next fiscal year when the current date hits the start of the following fiscal year, October 1, 00:00:00.
                fiscalYear = WIC.LocalCache.BusinessRules.GetFederalFiscalYear(Date.Now)
                ' The label shows one more than the year returned by the business rule. The value
                ' is also kept in mCurrentFiscalYear.
                fiscalYear = (Convert.ToInt32(fiscalYear) + 1).ToString
                lblTIPAnalysisFiscalYear.Text = fiscalYear
                mCurrentFiscalYear = fiscalYear


                aTranslator = New Translator
                pc = New ProcessControl
                ' The service returns the process-control settings as XML, and the Translator
                ' fills the ProcessControl object from it.
                aTranslator.fromXML(ServiceAgents.ServiceInstance.SystemServices.GetProcessControlInfo, pc)

                'get federal dates
                frmEndDate = pc.FederalCurrentYearStopDate
                frmStartDate = pc.FederalCurrentYearStartDate

                ' Both dates are the federal current-year dates moved back one year, which gives
                ' the prior fiscal year's span. They are copied to mSvStartDate and mSvEndDate so
                ' that checking the TIP analysis box can put them back later.
                Me.uccStartDate.Value = frmStartDate.AddYears(-1)
                mSvStartDate = frmStartDate.AddYears(-1)
                Me.uccStartDate.CalendarInfo.MaxDate = Date.Today

                Me.uccEndDate.Value = frmEndDate.AddYears(-1)
                mSvEndDate = frmEndDate.AddYears(-1)
                Me.uccEndDate.CalendarInfo.MaxDate = Date.Today

            Else

                ' A preloaded vendor fixes the filters to that vendor. Random selection, saving
                ' and export are disabled for this view.
                cbArea.Enabled = False
                cbPeerGroups.Enabled = False
                cbVendor.Enabled = False
                cbCorporateParent.Enabled = False
                btnRandom.Enabled = False
                btnSaveResults.Enabled = False
                btnExport.Enabled = False

            End If

            Me.btnCalc.Visible = True


            ' Tables(1) of this dataset holds the vendor rows that are read below.
            Me.mdsVendorGeographicalAreas = ServiceAgents.Instance.VendorServicesAgent.GetAllVendorsWithAreas(-1)

            ' Each lookup starts with a "-1" entry that stands for "All". Vendor and peer group
            ' keys are strings, while area and corporate parent keys are integers, so the
            ' selections below must use matching key types.
            Me.mdicVendors.Clear()
            Me.mdicVendors.Add("-1", "<All Vendors>")
            Me.mdicPeerGroups.Clear()
            Me.mdicPeerGroups.Add("-1", "<All Peer Groups>")
            Me.mdicAreas.Clear()
            Me.mdicAreas.Add(-1, "<All Geographic Areas>")
            Me.mdicCorpParents.Clear()
            Me.mdicCorpParents.Add(-1, "<All Corporate Parents>")

            Dim areaToSelect As Integer = -1
            Dim peergroupToselect As Integer = -1

            For Each vendor As dsVendorGeographicalAreas.VendorsRow In Me.mdsVendorGeographicalAreas.Tables(1).Rows

                ' UseThisVendor filters out vendors before any lookup is filled, so areas and peer
                ' groups only come from vendors that are shown.
                If Not Me.UseThisVendor(vendor) Then Continue For

                ' If a vendor ID appears more than once, the first trade name is kept.
                If Not Me.mdicVendors.ContainsKey(vendor.VENDORID) Then Me.mdicVendors.Add(vendor.VENDORID, vendor.TRADENAME)

                ' A vendor with no peer group adds an empty key. The sort step below filters out
                ' empty-valued entries, so it never appears in the list.
                peergroup = String.Empty

                If Not vendor.IsPeerGroupNull Then peergroup = vendor.PeerGroup.ToString

                If Not Me.mdicPeerGroups.ContainsKey(peergroup) Then Me.mdicPeerGroups.Add(peergroup, peergroup)

                If Not vendor.IsAREAIDNull AndAlso Not vendor.IsAREANAMENull AndAlso Not Me.mdicAreas.ContainsKey(vendor.AREAID) Then Me.mdicAreas.Add(vendor.AREAID, vendor.AREANAME)

                ' For the preloaded vendor, its area and peer group are remembered so the combos
                ' can be preselected. They stay -1 if those columns are null.
                If Not mPreloadedVendorid = "-1" AndAlso vendor.VENDORID = mPreloadedVendorid Then
                    If Not vendor.IsAREAIDNull Then areaToSelect = vendor.AREAID
                    If Not vendor.IsPeerGroupNull Then peergroupToselect = vendor.PeerGroup
                End If

            Next

            ' Each dictionary is rebuilt with its entries inserted in display-name order. Areas
            ' and peer groups with an empty name are dropped here.
            mdicVendors = (From vItem In mdicVendors Order By vItem.Value Select vItem).ToDictionary(Function(t) t.Key, Function(t) t.Value)
            mdicAreas = (From aitem In mdicAreas Where aitem.Value <> String.Empty Order By aitem.Value Select aitem).ToDictionary(Function(t) t.Key, Function(t) t.Value)
            mdicPeerGroups = (From pItem In mdicPeerGroups Where pItem.Value <> String.Empty Order By pItem.Value Select pItem).ToDictionary(Function(t) t.Key, Function(t) t.Value)

            dsCorpParent = ServiceAgents.Instance.VendorServicesAgent.GetCorporateParents
            ' Corporate parents are added without a duplicate check. A repeated ID would throw
            ' ArgumentException, and the outer Catch would end the load.
            For Each par As CorporateParent In dsCorpParent
                Me.mdicCorpParents.Add(par.CorporateParentId, par.Name)
            Next


            Me.cbPeerGroups.DataSource = New BindingSource(mdicPeerGroups, Nothing)
            Me.cbPeerGroups.DisplayMember = "Value"
            Me.cbPeerGroups.ValueMember = "Key"

            If peergroupToselect <> -1 Then
                ' Peer group keys are strings, so the integer is converted before it is used as
                ' the selected value.
                Me.cbPeerGroups.SelectedValue = peergroupToselect.ToString
            Else
                Me.cbPeerGroups.SelectedValue = "-1"
            End If

            Me.cbVendor.DataSource = New BindingSource(Me.mdicVendors, Nothing)
            Me.cbVendor.DisplayMember = "Value"
            Me.cbVendor.ValueMember = "Key"

            If mPreloadedVendorid <> "-1" Then
                Me.cbVendor.SelectedValue = mPreloadedVendorid
            Else
                Me.cbVendor.SelectedValue = "-1"
            End If

            Me.cbArea.DataSource = New BindingSource(Me.mdicAreas, Nothing)
            Me.cbArea.DisplayMember = "Value"
            Me.cbArea.ValueMember = "Key"

            If areaToSelect <> -1 Then
                ' Area keys are integers, so the value is assigned without conversion.
                Me.cbArea.SelectedValue = areaToSelect
            Else
                Me.cbArea.SelectedValue = -1
            End If


            Me.cbCorporateParent.DataSource = New BindingSource(Me.mdicCorpParents, Nothing)
            Me.cbCorporateParent.DisplayMember = "Value"
            Me.cbCorporateParent.ValueMember = "Key"

            ' Criteria must be loaded before the grid is set up and before any calculation,
            ' because the edit and save handlers look up columns in the criteria dictionaries.
            Me.LoadCriterias()

            Me.SetUpGrid()

            'Decide on highlight color depending on the stored values
            Try
                Dim fName As String = ".\HighRiskAnalysisColors.ini"
                If System.IO.File.Exists(fName) Then
                    Dim colors() As String = System.IO.File.ReadAllLines(fName)
                    If colors.Count >= 2 Then
                        Me.mHighLightColor = System.Drawing.Color.FromArgb(CInt(colors(0)))
                        Me.mHighLightForeColor = System.Drawing.Color.FromArgb(CInt(colors(1)))
                    End If
                End If
            Catch ex As Exception

            End Try

            ' When opened from an investigation, TIP analysis cannot be selected. The first peer
            ' group entry is selected, and Investigate is shown but stays disabled until something
            ' else enables it.
            Me.chkTIPAnalysis.Enabled = Not Me.mFromInvestigation
            If Me.mFromInvestigation Then
                Me.cbPeerGroups.SelectedIndex = 0
                Me.btnInvestigate.Visible = True
                Me.btnInvestigate.Enabled = False
            End If

            ' The flag is set before the automatic calculation, which only runs when a preloaded
            ' vendor provided an area.
            Me.mFormLoaded = True
            If areaToSelect <> -1 Then
                btnCalc.PerformClick()
            End If

            Me.chkTIPAnalysis.Focus()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub
    Private Sub PreloadQuarterDates()
    End Sub


    ''' <summary>
    ''' TIP analysis resets each filter to its first entry and locks the filters and dates. It then
    ''' restores the saved fiscal-year dates. Unchecking unlocks everything, including filters that
    ''' were disabled at load for a preloaded vendor.
    ''' </summary>
    Private Sub chkTIPAnalysis_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTIPAnalysis.CheckedChanged
        Try

            If Me.chkTIPAnalysis.Checked Then

                Me.uccEndDate.Enabled = False
                Me.uccStartDate.Enabled = False
                Me.cbVendor.SelectedIndex = 0
                Me.cbVendor.Enabled = False
                Me.cbPeerGroups.SelectedIndex = 0
                Me.cbPeerGroups.Enabled = False
                Me.cbArea.SelectedIndex = 0
                Me.cbArea.Enabled = False
                Me.cbCorporateParent.SelectedIndex = 0
                Me.cbCorporateParent.Enabled = False

                Me.lblTIPAnalysisFiscalYear.Enabled = True

                ' Fiscal years are loaded before the dates are reassigned. The reassignments raise
                ' the date pickers' ValueChanged handlers, which re-check the start/end limits.
                Me.LoadFiscalYears()

                Me.uccEndDate.Value = Me.mSvEndDate
                Me.uccEndDate.CalendarInfo.MaxDate = Date.Today

                Me.uccStartDate.Value = Me.mSvStartDate
                Me.uccStartDate.CalendarInfo.MaxDate = Date.Today

            Else

                Me.uccEndDate.Enabled = True
                Me.uccStartDate.Enabled = True
                Me.cbVendor.Enabled = True
                Me.cbPeerGroups.Enabled = True
                Me.cbArea.Enabled = True
                Me.cbCorporateParent.Enabled = True

                Me.lblTIPAnalysisFiscalYear.Enabled = False

            End If

            ' Button states are refreshed after each toggle, and Calculate is always enabled
            ' because the selection has changed.
            Me.ButtonEnablement()

            Me.btnCalc.Enabled = True

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally

        End Try

    End Sub


    ''' <summary>
    ''' In ReadOnly mode, OK is hidden and Cancel is relabelled "OK", so pressing Enter simply
    ''' closes the form. Every other mode shows OK as the accept button.
    ''' </summary>
    Private Sub AccessControl()

        Select Case mMode

            Case FormModeTypeEnum.ReadOnly

                Me.btnOK.Visible = False
                Me.btnCancel.Text = "OK"
                Me.AcceptButton = btnCancel

            Case Else

                Me.btnOK.Visible = True
                Me.btnCancel.Text = "Cancel"
                Me.AcceptButton = Me.btnOK

        End Select

    End Sub

    ''' <summary>
    ''' Builds two lookups over the same criteria. One is keyed by Tip, which the grid handlers
    ''' compare against column names. The other is keyed by HighRiskCriteriaID for saving. If a key
    ''' repeats, the first criterion wins.
    ''' </summary>
    Private Sub LoadCriterias()
        Dim c As HighRiskCriteria

        Me.mdicCriteriasByTip.Clear()
        Me.mdicCriteriasByID.Clear()

        Me.mHRCriterias = ServiceAgents.Instance.VendorServicesAgent.GetHighRiskCriterias

        For Each c In Me.mHRCriterias
            If Not Me.mdicCriteriasByTip.ContainsKey(c.Tip) Then Me.mdicCriteriasByTip.Add(c.Tip, c)
            If Not Me.mdicCriteriasByID.ContainsKey(c.HighRiskCriteriaID) Then Me.mdicCriteriasByID.Add(c.HighRiskCriteriaID, c)
        Next


    End Sub

    ''' <summary>
    ''' Closes the form with a Cancel result and saves nothing.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dgv_ColumnAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgv.ColumnAdded

        Try
            ' Programmatic mode stops the grid from sorting itself. All sorting goes through
            ' dgv_CellClick.
            e.Column.SortMode = DataGridViewColumnSortMode.Programmatic
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Grids loaded from saved data are read-only. Otherwise, only a column whose name matches a
    ''' criterion Tip with AutoAssign off can be edited, and starting such an edit marks the form
    ''' dirty. Every other edit is cancelled.
    ''' </summary>
    Private Sub dgv_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgv.CellBeginEdit

        Dim colname As String

        Try

            If Me.mLoadedFromSavedData Then
                e.Cancel = True
                Exit Sub
            End If

            colname = Me.dgv.Columns(e.ColumnIndex).Name
            If Me.mdicCriteriasByTip.ContainsKey(colname) AndAlso Not Me.mdicCriteriasByTip.Item(colname).AutoAssign Then
                Me.mFormIsDirty = True
                Exit Sub
            End If
            e.Cancel = True

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' A vendor with a null status is always excluded. Active and OnHold vendors are always
    ''' included. Any other status is only included when the form was opened from an investigation.
    ''' </summary>
    Private Function UseThisVendor(ByVal dsRow As dsVendorGeographicalAreas.VendorsRow) As Boolean

        If dsRow.IsCurrentStatusNull Then Return False

        If dsRow.CurrentStatus = VendorStatus.Active Then Return True
        If dsRow.CurrentStatus = VendorStatus.OnHold Then Return True

        If mFromInvestigation Then Return True

        Return False

    End Function

    ''' <summary>
    ''' Only header clicks (row -1) sort. If no sort column exists yet, only the RiskScore header
    ''' sets one, starting ascending. Clicking a header other than the current sort column resets
    ''' the direction to ascending before the sort helper runs.
    ''' </summary>
    Private Sub dgv_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellClick
        Me.Cursor = Cursors.WaitCursor


        Try
            If e.RowIndex = -1 Then

                If mSortColumn Is Nothing Then
                    'initialize sort column
                    If e.ColumnIndex = dgvCols.RiskScore.Index Then
                        mSortColumn = Me.dgv.Columns(e.ColumnIndex)
                        mSortDirection = System.ComponentModel.ListSortDirection.Ascending
                    End If
                ElseIf mSortColumn IsNot Me.dgv.Columns(e.ColumnIndex) Then
                    mSortDirection = System.ComponentModel.ListSortDirection.Ascending
                End If

                GuiUtils.SortDataGridView(Me.dgv,
                                          Me.dgv.Columns(e.ColumnIndex),
                                          mSortColumn,
                                          mSortDirection)
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try


    End Sub
    Private Sub dgv_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellDoubleClick

        ' Double-clicking a data row opens the criteria view. Header double-clicks and saved-data
        ' grids do nothing.
        If Me.mLoadedFromSavedData Then Exit Sub

        If e.RowIndex <> -1 Then
            Me.ShowCriteria()
        End If

    End Sub

    ''' <summary>
    ''' After a manual criterion cell is edited, the risk score is recalculated. Edits in
    ''' auto-assigned or non-criterion columns do not trigger a recalculation.
    ''' </summary>
    Private Sub dgv_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellEndEdit
        Dim colname As String
        Dim criteria As HighRiskCriteria

        Try
            colname = Me.dgv.Columns(e.ColumnIndex).Name
            If Me.mdicCriteriasByTip.ContainsKey(colname) Then
                criteria = Me.mdicCriteriasByTip.Item(colname)
                If Not criteria.AutoAssign Then
                    Me.CalculateRiskScore()
                End If
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgv_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgv.CellMouseDown
        Try
            'Select Cell on right click
            If e.RowIndex >= 0 AndAlso e.Button = System.Windows.Forms.MouseButtons.Right Then
                Me.dgv.CurrentCell = Me.dgv.Rows(e.RowIndex).Cells(e.ColumnIndex)
            End If
        Catch ex As Exception
            ' If right click was on invalid cell (ie header) then an error is thrown - this exception suppresed for that reason
        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError with an empty body stops the DataGridView from showing its default error
    ''' dialog, so cell data errors are ignored.
    ''' </summary>
    Private Sub dgv_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgv.DataError

    End Sub

    Private Sub dgv_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgv.ColumnWidthChanged

        Try
            ' The horizontal scroll bar is forced visible after every column resize. If the grid
            ' is not an EditableDataGridView, the cast throws and is reported.
            CType(Me.dgv, EditableDataGridView).HorizontalScrollBar.Visible = True
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Without full ManualAssignmentManagement permission, nothing is saved and a message is shown.
    ''' Otherwise, every checked manual criterion cell in every row becomes a vendor/criterion pair.
    ''' The whole set is sent in a single save call, and the form then closes with OK.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim criteriaIDsforManualSets As List(Of Integer)

        Dim criteria As HighRiskCriteria
        Dim hrcvms As HighRiskCriteriaVendorManualSets

        Dim row As DataGridViewRow
        Dim criteriaId As Integer
        Dim vendorId As String
        Dim hrcvm As HighRiskCriteriaVendorManualSet

        Try

            Me.Cursor = Cursors.WaitCursor

            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Full, FeatureTypeEnum.ManualAssignmentManagement) Then

                hrcvms = New HighRiskCriteriaVendorManualSets

                criteriaIDsforManualSets = New List(Of Integer)

                For Each criteria In Me.mHRCriterias
                    ' The "TOT" criterion is never saved. Only criteria that are included and not
                    ' auto-assigned are saved. For example, with manual criterion 5 and auto
                    ' criterion 6, only ID 5 is collected.
                    If criteria.Tip = "TOT" Then Continue For
                    If criteria.Include = True And criteria.AutoAssign = False Then
                        criteriaIDsforManualSets.Add(criteria.HighRiskCriteriaID)
                    End If
                Next

                'Fact: rows are ordered by vendorID due to sort on column

                For Each row In Me.mRows.Values
                    For Each criteriaId In criteriaIDsforManualSets
                        vendorId = row.Cells(dgvCols.VendorID.Name).Value.ToString
                        ' The cell is found through the criterion's Tip, which is also the column
                        ' name. If vendor V has the cell for criterion 5 checked, the pair (V, 5)
                        ' is added. Unchecked cells add nothing, and a value that CBool cannot
                        ' convert throws and is reported.
                        If CBool(row.Cells(Me.mdicCriteriasByID.Item(criteriaId).Tip).Value) Then
                            hrcvm = New HighRiskCriteriaVendorManualSet(vendorId, criteriaId)
                            hrcvms.Add(hrcvm)
                        End If

                    Next
                Next

                hrcvms = ServiceAgents.Instance.VendorServicesAgent.SaveHighRiskCriteriaVendorManualSets(hrcvms)

                ' The dirty flag is cleared once the save call returns, before the form closes.
                mFormIsDirty = False

                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()

            Else
                MsgBox("You do not have sufficient permission to add High Risk Vendor Analysis. Please contact your supervisor.",
                       MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Add High Risk Vendor Analysis")

            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub uccStartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccStartDate.ValueChanged

        Me.btnCalc.Enabled = True

        ' Both values must be set and not DBNull. An end date earlier than the start date is
        ' pulled forward to match it, and the end picker cannot go below the start date. For
        ' example, if the start moves past the end, the end becomes equal to the start. The end
        ' handler then finds the dates equal and changes nothing.
        If Not Me.uccEndDate.Value Is Nothing AndAlso Not IsDBNull(Me.uccEndDate.Value) AndAlso Not Me.uccStartDate.Value Is Nothing AndAlso Not IsDBNull(Me.uccStartDate.Value) Then
            If Me.uccEndDate.Value < Me.uccStartDate.Value Then Me.uccEndDate.Value = Me.uccStartDate.Value
            Me.uccEndDate.CalendarInfo.MinDate = CDate(Me.uccStartDate.Value)
        End If

    End Sub

    Private Sub uccEndDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccEndDate.ValueChanged

        Me.btnCalc.Enabled = True

        ' This mirrors the start handler. A start date later than the end date is pulled back to
        ' match it, and the start picker's maximum follows the end date. This replaces the Today
        ' limit that was set at load.
        If Not Me.uccStartDate.Value Is Nothing AndAlso Not IsDBNull(Me.uccStartDate.Value) AndAlso Not Me.uccEndDate.Value Is Nothing AndAlso Not IsDBNull(Me.uccEndDate.Value) Then
            If Me.uccEndDate.Value < Me.uccStartDate.Value Then Me.uccStartDate.Value = Me.uccEndDate.Value
            Me.uccStartDate.CalendarInfo.MaxDate = CDate(Me.uccEndDate.Value)
        End If

    End Sub

    ''' <summary>
    ''' The context menu opens the criteria view for the cell that the right-click made current.
    ''' </summary>
    Private Sub cmnuDgv_ViewCriteria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuDgv_ViewCriteria.Click

        Try
            Me.ShowCriteria()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub cmnuDgv_SetHighlightColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmnuDgv_SetHighlightColor.Click
        Try
            Dim originalColor = mHighLightColor
            Dim dialog = New ColorDialog()

            dialog.SolidColorOnly = True
            dialog.AllowFullOpen = False
            dialog.AnyColor = False
            ' The chosen color is only taken if the dialog was not cancelled and the color is not
            ' the default Color value. Only the back-color can change here, and the fore-color is
            ' kept as loaded.
            If dialog.ShowDialog <> System.Windows.Forms.DialogResult.Cancel AndAlso dialog.Color <> Nothing Then
                mHighLightColor = dialog.Color
            End If
            dialog.Dispose()

            'Don't do a save if the value doesn't change
            If originalColor.ToArgb <> mHighLightColor.ToArgb Then
                'Save the color choices as ring buffer of 1
                Try
                    Dim fName As String = ".\HighRiskAnalysisColors.ini"
                    ' Dim contents(2) creates three slots, and the third stays Nothing. The loader
                    ' reads only the first two lines, in the same back-color then fore-color
                    ' order.
                    Dim contents(2) As String
                    contents(0) = mHighLightColor.ToArgb.ToString
                    contents(1) = mHighLightForeColor.ToArgb.ToString
                    System.IO.File.WriteAllLines(fName, contents)
                Catch ex As Exception
                    'Nothing needed here
                End Try
            End If
            ' The score is recalculated after the dialog closes, whether or not the color changed.
            CalculateRiskScore()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub


End Class
