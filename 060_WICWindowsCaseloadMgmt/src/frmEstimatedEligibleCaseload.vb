' Shows and edits per-county estimated eligible caseload figures for one clinic and one month, and
' saves the edits through the caseload service. Load fills the clinic list from locally cached
' agencies and service sites and fetches process-control data. Choosing a clinic fetches that
' clinic's estimates, keeps those for the clinic's agency and lists their months newest first.
' Choosing a month builds a fresh DataTable bound to the grid, where count edits recompute the
' unserved columns. OK copies the table back into the month's estimate objects by row position and
' sends them as XML, so the table rows and mMonthEligibleEstimates must stay in the same order.
#Region " Imports "
Imports System.ComponentModel
Imports System.Data
Imports System.Text
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Shared
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.Participant
Imports WIC.CaseloadMgmt
Imports Infragistics.Win.UltraWinGrid

#End Region

Public Class frmEstimatedEligibleCaseload
#Region " Member Variables "

    Private Const Title             As String = "Calculate Estimated Eligible Caseload"
    Private Const TableMappingName  As String = "EligibleEstimates"
    ''' <summary>
    ''' Each heading is both a DataColumn name in mDataTable and the grid caption, and the order in
    ''' which SetGridColumns adds them fixes the column indexes 0 to 7 that the rest of the form
    ''' uses by position.
    ''' </summary>
    Private Const CountyColumnHeading                 As String = "County"
    Private Const CountyColumnWidth                 As Integer = 90
    Private Const CensusColumnHeading As String = "Census Eligible"
    Private Const CensusColumnWidth As Integer = 90
    Private Const StateEligibleColumnHeading As String = "State Pgm Eligible"
    Private Const StateEligibleColumnWidth As Integer = 110
    Private Const OtherEligibleColumnHeading As String = "Other Tribe Eligible"
    Private Const OtherEligibleColumnWidth As Integer = 110
    Private Const StateAgencyColumnHeading As String = "State Agency Eligible"
    Private Const StateAgencyColumnWidth As Integer = 120
    Private Const UnservedColumnHeading As String = "Total Un-served Eligible"
    Private Const UnservedColumnWidth As Integer = 130
    Private Const UnservedPercentColumnHeading As String = "Total Un-served Percent"
    Private Const UnservedPercentColumnWidth As Integer = 130

    ''' <summary>
    ''' Created in Load and used for the icon and message text, so the permission messages in btnOK
    ''' and btnNewMonth depend on Load having run first.
    ''' </summary>
    Private mResourceManager    As WIC.Common.ResourceManager
    ''' <summary>
    ''' All estimates for the selected clinic, narrowed to its agency and sorted by EstimateDate
    ''' descending, then replaced again whenever LoadMonths runs.
    ''' </summary>
    Private mEligibleEstimates As EligibleEstimates
    ''' <summary>
    ''' Estimates for the single period shown in the grid, in the same order as mDataTable.Rows,
    ''' which btnOK relies on when pairing them by index. It starts as an empty collection so
    ''' btnOK's Count check works before any month is loaded.
    ''' </summary>
    Private mMonthEligibleEstimates As EligibleEstimates
    ''' <summary>
    ''' Rebuilt by every LoadGridData call that finds estimates; the ColumnChanged handler and the
    ''' key handlers always act on the current instance.
    ''' </summary>
    Private mDataTable      As DataTable
    ''' <summary>
    ''' Collects rule violations that Verify throws together as one FormVerificationException.
    ''' </summary>
    Private mBrokenRules    As Rules = New Rules

    ''' <summary>
    ''' Reloaded from local reference data in LoadGridData before any GetCountyName call reads it.
    ''' </summary>
    Private mCounties As Counties
    Private mServiceSites    As ServiceSites
    ''' <summary>
    ''' Set from the combo before LoadMonths, whose agency filter reads its AgencyId.
    ''' </summary>
    Private mServiceSite    As ServiceSite
    ''' <summary>
    ''' Its FederalCurrentYearStartDate decides whether a loaded month can be edited.
    ''' </summary>
    Private mProcessControl As ProcessControl
#End Region

#Region " Constructor "

    Public Sub New()
      MyBase.New()

      'This call is required by the Windows Form Designer.
      InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region " Private Methods "
    ''' <summary>
    ''' Reads agencies that are not hidden, then the service sites of those agencies, relabels each
    ''' site and binds the sites to cboClinic. If no site is found the combo is left unbound, so no
    ''' clinic can be chosen.
    ''' </summary>
    Private Sub LoadClinics()
        Dim ReferenceData As LocalReferenceData
        Dim agencyFilters As Filters
        Dim serviceSiteFilters As Filters

        Try
            ReferenceData = New LocalReferenceData
            agencyFilters = New Filters
            serviceSiteFilters = New Filters

            Dim roAgencies As New Agencies
            agencyFilters.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"))
            ReferenceData.GetData( _
            LocalReferenceData.TableEnum.Agencies, _
            AgencyMapping.GetMappings, _
            roAgencies, _
            agencyFilters)

            agencyFilters = Nothing

            For Each roAgency As Agency In roAgencies
                ' Each agency adds an Or-joined AgencyId clause, so a site matching any of the
                ' listed agencies is returned.
                serviceSiteFilters.Add(New Filter("AgencyId", OperatorType.Equal, roAgency.AgencyId), ComparerType.Or)
            Next

            ReferenceData.GetData( _
                LocalReferenceData.TableEnum.ServiceSites, _
                ServiceSiteMapping.GetMappings, _
                mServiceSites, _
                serviceSiteFilters)

            If mServiceSites.Count > 0 Then
                mServiceSites.Sort("ServiceSiteId")
                Dim clinicName As StringBuilder
                ' The cached objects are renamed in place to "id - name", e.g. site 12 named Main
                ' shows as "12 - Main".
                For Each siteClinic As ServiceSite In mServiceSites
                    clinicName = New StringBuilder
                    With clinicName
                        .Append(siteClinic.ServiceSiteId)
                        .Append(" - ")
                        .Append(siteClinic.Name)
                    End With
                    siteClinic.Name = clinicName.ToString
                Next
                clinicName = Nothing

                'Set combo properties
                With cboClinic
                    ' A new BindingContext gives the combo its own currency manager, so its
                    ' position is not shared with other controls bound to the same list.
                    .BindingContext = New BindingContext
                    .ValueMember = "ServiceSiteId"
                    .DisplayMember = "Name"
                    .DataSource = mServiceSites
                    ' No clinic is preselected; the user's first committed choice raises
                    ' SelectionChangeCommitted, which loads the months.
                    .SelectedIndex = -1
                End With
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Searches mCounties for the given code and returns the first match's Name, or an empty string
    ''' when no county has that code.
    ''' </summary>
    Private Function GetCountyName(ByVal countyCode As String) As String
        Dim countyFilters As Filters
        Dim matchingCounties As New Counties

        Try
            countyFilters = New Filters
            countyFilters.Add(New Filter("CountyCode", OperatorType.Equal, countyCode))
            matchingCounties = mCounties.Search(countyFilters)
            If matchingCounties.Count > 0 Then
                Return matchingCounties.Item(0).Name
            Else
                Return String.Empty
            End If
        Catch ex As Exception
            Throw ex
        Finally
            countyFilters = Nothing
            matchingCounties = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Creates a new table of eight string columns in the fixed index order the grid and btnOK use;
    ''' column 7 keeps the county code for pairing rows with estimates. Only the county name is
    ''' locked at table level; editing of past months is blocked through the view's AllowEdit
    ''' instead.
    ''' </summary>
    Private Sub SetGridColumns()
        Try
            mDataTable = New DataTable
            mDataTable.TableName = TableMappingName

            mDataTable.Columns.Add( _
                New DataColumn(CountyColumnHeading, System.Type.GetType("System.String")) _
                )
            mDataTable.Columns.Add( _
                New DataColumn(CensusColumnHeading, System.Type.GetType("System.String")))
            mDataTable.Columns.Add( _
                New DataColumn(StateEligibleColumnHeading, System.Type.GetType("System.String")))
            mDataTable.Columns.Add( _
                New DataColumn(OtherEligibleColumnHeading, System.Type.GetType("System.String")))
            mDataTable.Columns.Add( _
                New DataColumn(StateAgencyColumnHeading, System.Type.GetType("System.String")))
            mDataTable.Columns.Add( _
                New DataColumn(UnservedColumnHeading, System.Type.GetType("System.String")))
            mDataTable.Columns.Add( _
                New DataColumn(UnservedPercentColumnHeading, System.Type.GetType("System.String")))
            mDataTable.Columns.Add( _
                            New DataColumn("CountyCode", System.Type.GetType("System.String")))

            mDataTable.Columns(0).ReadOnly = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Fetches the clinic's estimates from the service, keeps those of mServiceSite's agency and
    ''' fills cboMonths with one "MM/YYYY" entry per distinct EstimateDate, newest first.
    ''' mServiceSite must be set before the call.
    ''' </summary>
    Private Sub LoadMonths(ByVal clinicID As String)
        Dim agencyFilters As Filters
        Dim estimateTranslator As Translator
        Dim counter As Integer

        agencyFilters = New Filters
        estimateTranslator = New Translator

        With cboMonths
            .Items.Clear()
            .BindingContext = New BindingContext
        End With

        mEligibleEstimates = New EligibleEstimates
        estimateTranslator.fromXML( _
            ServiceAgents.ServiceInstance.CaseLoadServices.GetEligibleEstimates(clinicID), _
            mEligibleEstimates)

        agencyFilters.Add(New Filter("AgencyId", _
            OperatorType.Equal, _
            mServiceSite.AgencyId))

        mEligibleEstimates = mEligibleEstimates.Search(agencyFilters)

        If mEligibleEstimates.Count > 0 Then
            mEligibleEstimates.Sort("EstimateDate", SortDirection.Descending)

            For counter = 0 To mEligibleEstimates.Count - 1
                ' Only six-character YYYYMM dates are listed, which also keeps Substring(4, 2)
                ' within range; e.g. "202403" becomes "03/2024".
                If mEligibleEstimates(counter).EstimateDate.Length = 6 Then
                    ' The descending sort puts equal dates next to each other, so comparing with
                    ' the previous entry collapses duplicates, e.g. three counties dated "202403"
                    ' give one "03/2024" item.
                    If counter > 0 Then
                        If Not mEligibleEstimates(counter).EstimateDate = _
                            mEligibleEstimates(counter - 1).EstimateDate Then
                            cboMonths.Items.Add(mEligibleEstimates(counter).EstimateDate.Substring(4, 2) & "/" & _
                            mEligibleEstimates(counter).EstimateDate.Substring(0, 4))
                        End If
                    Else
                        cboMonths.Items.Add(mEligibleEstimates(counter).EstimateDate.Substring(4, 2) & "/" & _
                            mEligibleEstimates(counter).EstimateDate.Substring(0, 4))
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Takes a YYYYMM period, picks the matching estimates, and when there are any, builds one grid
    ''' row per estimate, sets editability and binds the sorted view. When none match, the grid
    ''' stays unbound.
    ''' </summary>
    Private Sub LoadGridData(ByVal estimatePeriod As String)
        Dim periodFilters As Filters
        Dim row As DataRow
        Dim monthEligibleEstimate As EligibleEstimate
        Dim localData As LocalReferenceData

        Try
            localData = New LocalReferenceData()
            ' Unbinding first keeps an earlier month from staying on screen when the new period
            ' has no estimates.
            ugCaseloads.DataSource = Nothing
            periodFilters = New Filters
            periodFilters.Add(New Filter("EstimateDate", OperatorType.Equal, estimatePeriod))
            mMonthEligibleEstimates = mEligibleEstimates.Search(periodFilters)

            If mMonthEligibleEstimates.Count > 0 Then ' Add row to grid
                SetGridColumns()

                mCounties = New Counties()
                localData.GetData(LocalReferenceData.TableEnum.Counties, _
                CountyMapping.GetMappings, _
                mCounties)

                For Each monthEligibleEstimate In mMonthEligibleEstimates
                    With monthEligibleEstimate
                        row = mDataTable.NewRow
                        ' Values go in by column index in SetGridColumns order, with the county
                        ' code looked up as a display name and also kept in hidden column 7.
                        row.Item(0) = GetCountyName(.CountyCode)
                        row.Item(1) = .CensusEligible
                        row.Item(2) = .StateEligible
                        row.Item(3) = .OtherTribeEligible
                        row.Item(4) = .StateAgencyEligible
                        row.Item(5) = .EstimatedUnservedEligibles
                        row.Item(6) = .EstimatedUnservedPercent
                        row.Item(7) = .CountyCode
                        mDataTable.Rows.Add(row)
                    End With
                Next

                ' The combo's "MM/YYYY" text, not estimatePeriod, is parsed as a date, so callers
                ' must set the combo selection before calling. Months starting before the federal
                ' current year are shown read-only.
                If CDate(cboMonths.Text) < mProcessControl.FederalCurrentYearStartDate Then
                    mDataTable.DefaultView.AllowEdit = False
                Else
                    mDataTable.DefaultView.AllowEdit = True
                    mDataTable.Columns(1).ReadOnly = False
                    mDataTable.Columns(2).ReadOnly = False
                    mDataTable.Columns(3).ReadOnly = False
                    mDataTable.Columns(4).ReadOnly = False

                    ' Recalculation is hooked up only for editable months, on the table just
                    ' created.
                    AddHandler mDataTable.ColumnChanged, AddressOf mDataTable_ColumnChanged
                End If

                'Set the datasource of the grid
                mDataTable.DefaultView.Sort = CountyColumnHeading
                mDataTable.DefaultView.AllowNew = False
                ugCaseloads.DataSource = mDataTable.DefaultView
                ' Activating and selecting the first row gives the key handlers an ActiveRow to
                ' work from.
                ugCaseloads.ActiveRow = ugCaseloads.GetRow(ChildRow.First)
                ugCaseloads.ActiveRow.Selected = True
            End If
        Catch ex As Exception
            Throw ex
        Finally
            localData = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Clears any previous highlight and records a rule when no clinic is selected, using a
    ''' resource message whose "{Control Label}" placeholder is filled with the combo's Tag. Any
    ''' collected rule ends in a FormVerificationException.
    ''' </summary>
    Private Sub Verify()
        ClearHalo()

        If cboClinic.SelectedIndex = -1 Then
            mBrokenRules.Add( _
                DRALENIA.BPDS.Rule.LevelTypeEnum.Record, _
                mResourceManager.GetString(10122D).Replace("{Control Label}", CStr(cboClinic.Tag)), _
                "", _
                CStr(cboClinic.Tag))
        End If

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub
#End Region

#Region " Event Handlers "
    ''' <summary>
    ''' Sets help, icon and title, loads clinics and process-control data, and restricts the form
    ''' for users without edit permission. Errors go to HandleException and the cursor is restored
    ''' in Finally.
    ''' </summary>
    Private Sub frmEstimatedEligibleCaseload_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TR As Translator
        Me.Cursor = Cursors.WaitCursor

        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & _
            WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.Windows)
        HelpProvider1.SetHelpKeyword(Me, "200200")
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

        TR = New Translator
        Try
            mResourceManager = New WIC.Common.ResourceManager
            Me.Icon = mResourceManager.GetIcon(4135D)
            Me.Text = Title

            btnNewMonth.Enabled = True

            mServiceSites = New ServiceSites
            LoadClinics()

            mMonthEligibleEstimates = New EligibleEstimates

            mProcessControl = New ProcessControl
            ' LoadGridData needs this data to decide whether a month is editable.
            TR.fromXML( _
                ServiceAgents.ServiceInstance.SystemServices.GetProcessControlInfo, _
                mProcessControl)

            ' Disable all actions if the user doesn't have admin rights
            If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                WIC.Security.AccessLevelTypeEnum.ADMIN_RIGHTS, _
                WIC.Security.FeatureTypeEnum.EstimatedEligibleCaseloadEdit) Then
                ' Without the edit permission the grid rejects updates, OK is hidden and Cancel
                ' becomes Close; btnOK and btnNewMonth also check the permission again.
                ugCaseloads.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
                btnOK.Visible = False
                btnCancel.Text = "Close"
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            TR = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Stores the chosen site, reloads its months and, because they are sorted newest first, shows
    ''' index 0 right away; if no month exists the grid is cleared.
    ''' </summary>
    Private Sub cboClinic_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClinic.SelectionChangeCommitted

        Me.Cursor = Cursors.WaitCursor

        Try
            mServiceSite = CType(cboClinic.SelectedItem, ServiceSite)
            LoadMonths(CStr(cboClinic.SelectedValue))
            If cboMonths.Items.Count > 0 Then
                cboMonths.SelectedIndex = 0
                ' "MM/YYYY" is split and joined back as YYYYMM, e.g. "03/2024" gives "03" and
                ' "2024", then "202403".
                Dim tokens As String() = CStr(cboMonths.SelectedItem).Split("/"c)
                LoadGridData(tokens(1) & tokens(0))
            Else
                ugCaseloads.DataSource = Nothing
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the grid for the committed month, skipping the load when nothing is selected or the
    ''' text does not split into month and year.
    ''' </summary>
    Private Sub cboMonths_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMonths.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor

        Try
            If cboMonths.SelectedItem IsNot Nothing Then
                Dim tokens As String() = CStr(cboMonths.SelectedItem).Split("/"c)
                If tokens.Length() = 2 Then
                    LoadGridData(tokens(1) & tokens(0))
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' After the permission check, copies the table values back into mMonthEligibleEstimates row by
    ''' row and saves them through the service, then reads the service's reply back into the same
    ''' collection.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                WIC.Security.AccessLevelTypeEnum.ADMIN_RIGHTS, _
                WIC.Security.FeatureTypeEnum.EstimatedEligibleCaseloadEdit) Then
            MsgBox(mResourceManager.GetString(5001D) _
                .Replace("#MSG#", mResourceManager.GetString(5119D)), _
                MsgBoxStyle.Exclamation, Me.Text)
            Return
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim TR As New Translator
        Dim counter As Integer
        Dim xmlEligibleEstimates As String
        Dim saveFilters As New Filters

        Try
            If mMonthEligibleEstimates.Count > 0 Then
                For counter = 0 To mDataTable.Rows.Count() - 1
                    ' Rows and estimates were added in the same order, so index pairing holds; the
                    ' county code check skips any row whose code does not match.
                    If mDataTable.Rows(counter).Item(7) = mMonthEligibleEstimates(counter).CountyCode Then

                        With mMonthEligibleEstimates(counter)
                            ' Counts may hold grouping commas from the mask, e.g. "1,234" becomes
                            ' 1234 before CInt.
                            .CensusEligible = CInt(CStr(mDataTable.Rows(counter).Item(1)).Replace(",", String.Empty))
                            .StateEligible = CInt(CStr(mDataTable.Rows(counter).Item(2)).Replace(",", String.Empty))
                            .OtherTribeEligible = CInt(CStr(mDataTable.Rows(counter).Item(3)).Replace(",", String.Empty))
                            .StateAgencyEligible = CInt(CStr(mDataTable.Rows(counter).Item(4)).Replace(",", String.Empty))
                            .EstimatedUnservedEligibles = CInt(CStr(mDataTable.Rows(counter).Item(5)).Replace(",", String.Empty))
                            ' After removing "%", Val reads the leading number, e.g. "12.50%"
                            ' gives 12.5.
                            .EstimatedUnservedPercent = CDec(Val(CStr(mDataTable.Rows(counter).Item(6)).Replace("%", String.Empty)))
                        End With
                    End If
                Next

                mMonthEligibleEstimates.Compact()

                xmlEligibleEstimates = String.Empty
                TR.toXML(mMonthEligibleEstimates, xmlEligibleEstimates)
                TR = New Translator
                TR.fromXML( _
                    ServiceAgents.ServiceInstance.CaseLoadServices.SaveEligibleEstimates(xmlEligibleEstimates), _
                    mMonthEligibleEstimates)
            End If
            ' Reached only if the save succeeded; on an exception the handler reports it and the
            ' form stays open.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            TR = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Formats the grid: county width, numeric masks and widths on columns 1 to 5, a percent mask
    ''' on column 6, and column 7 hidden. The computed columns 5 and 6 are disabled so only the four
    ''' counts take input.
    ''' </summary>
    Private Sub ugCaseloads_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles ugCaseloads.InitializeLayout
        Me.Cursor = Cursors.WaitCursor

        Try
            'Set the county column width
            e.Layout.Bands(0).Columns(0).Width = CountyColumnWidth

            'Set columns as needed
            Dim column As UltraGridColumn
            Dim maskedPart As UltraGridColumn

            ' Indexes 1 to 5 are the count columns in SetGridColumns order.
            For counter As Integer = 1 To 5 ' lets do each column one at a time and explicitly put in what we want
                column = e.Layout.Bands(0).Columns(counter)
                With column
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                    ' make this numeric only
                    .MinValue = 0
                    ' The maximum of 999,999,999 matches the nine digits allowed by the
                    ' "nnn,nnn,nnn" mask.
                    .MaxValue = 999999999
                    .MaskInput = "nnn,nnn,nnn"
                    .MaskDataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
                    .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                    .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                    .PromptChar = ""
                    Select Case counter
                        Case 1
                            .Width = CensusColumnWidth
                        Case 2
                            .Width = StateEligibleColumnWidth
                        Case 3
                            .Width = OtherEligibleColumnWidth
                        Case 4
                            .Width = StateAgencyColumnWidth
                        Case 5
                            .Width = UnservedColumnWidth
                            ' Unserved count is written only by the ColumnChanged recalculation.
                            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    End Select
                End With
            Next

            maskedPart = e.Layout.Bands(0).Columns(6)
            With maskedPart
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                ' Up to three whole digits and two decimals, which covers 0 to 100.00 as rounded
                ' by the recalculation.
                .MaskInput = "nnn.nn%"
                .MaskDataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .PromptChar = ""
                .Width = UnservedPercentColumnWidth
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            End With

            ' The county code is needed only to pair rows with estimates when saving.
            e.Layout.Bands(0).Columns(7).Hidden = True

            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' On any column change, recomputes unserved count and percent for that row. Example: census
    ''' 1,000, state 300, other tribe 50, state agency 150 gives unserved 500 and percent 50.00; if
    ''' state were 1,200 the negative result shows as 0 and the percent as 0.
    ''' </summary>
    Private Sub mDataTable_ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Me.Cursor = Cursors.WaitCursor

        Dim unservedEligibles As Decimal
        Dim eligiblePercentUnserved As Decimal
        Dim censusEligible As Decimal
        Dim stateEligible As Decimal
        Dim otherEligible As Decimal
        Dim stateAgencyEligible As Decimal

        Try
            ' The handler is detached while it writes to the row, so its own assignments do not
            ' call it again; Finally reattaches it even after an error.
            RemoveHandler mDataTable.ColumnChanged, AddressOf mDataTable_ColumnChanged

            If e.Row.Item(1) IsNot DBNull.Value Then
                censusEligible = CDec(Val(CStr(e.Row.Item(1)).Replace(",", String.Empty)))
            Else
                ' An empty count cell is set to 0 and its local value keeps its default of 0.
                e.Row.Item(1) = 0
            End If
            If e.Row.Item(2) IsNot DBNull.Value Then
                stateEligible = CDec(Val(CStr(e.Row.Item(2)).Replace(",", String.Empty)))
            Else
                e.Row.Item(2) = 0
            End If
            If e.Row.Item(3) IsNot DBNull.Value Then
                otherEligible = CDec(Val(CStr(e.Row.Item(3)).Replace(",", String.Empty)))
            Else
                e.Row.Item(3) = 0
            End If
            If e.Row.Item(4) IsNot DBNull.Value Then
                stateAgencyEligible = CDec(Val(CStr(e.Row.Item(4)).Replace(",", String.Empty)))
            Else
                e.Row.Item(4) = 0
            End If

            unservedEligibles = censusEligible - (stateEligible + otherEligible + stateAgencyEligible)

            e.Row.Item(5) = IIf(unservedEligibles < 0, 0, unservedEligibles)
            ' The percent is computed only when both values are positive, which also avoids
            ' dividing by a zero census.
            If censusEligible > 0 AndAlso unservedEligibles > 0 Then
                eligiblePercentUnserved = (unservedEligibles / censusEligible) * 100

                e.Row.Item(6) = Math.Round(eligiblePercentUnserved, 2)
            Else
                e.Row.Item(6) = 0.0
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            AddHandler mDataTable.ColumnChanged, AddressOf mDataTable_ColumnChanged

            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' After the permission check, opens frmAddMonth with the current estimates. On OK it takes
    ''' back the dialog's collection, reloads months for the selected clinic and then selects the
    ''' month of the dialog's first estimate.
    ''' </summary>
    Private Sub btnNewMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewMonth.Click
        If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                WIC.Security.AccessLevelTypeEnum.ADMIN_RIGHTS, _
                WIC.Security.FeatureTypeEnum.EstimatedEligibleCaseloadEdit) Then
            MsgBox(mResourceManager.GetString(5001D) _
                .Replace("#MSG#", mResourceManager.GetString(5119D)), _
                MsgBoxStyle.Exclamation, Me.Text)
            Return
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim addMonth As New frmAddMonth()
            With addMonth
                .EligibleEstimates = mEligibleEstimates
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    mEligibleEstimates = .EligibleEstimates
                    If cboClinic.SelectedValue IsNot Nothing Then
                        LoadMonths(CStr(cboClinic.SelectedValue))
                    End If
                    ' If that month is not in the list, IndexOf returns -1, which leaves no
                    ' selection, and the month handler then skips the grid load.
                    cboMonths.SelectedIndex = _
                        cboMonths.Items.IndexOf( _
                        .EligibleEstimates(0).EstimateDate.Substring(4, 2) & "/" & _
                            .EligibleEstimates(0).EstimateDate.Substring(0, 4))
                    ' Setting SelectedIndex from code does not raise SelectionChangeCommitted, so
                    ' the handler is called directly to load the grid.
                    cboMonths_SelectionChangeCommitted(cboMonths, EventArgs.Empty)
                End If
            End With
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Replaces the grid's arrow keys: Up and Down move one cell vertically. In editable months,
    ''' Left and Right step through the editable counts and wrap at column 1 or 4, or when the whole
    ''' row is selected, then start editing. In read-only months the horizontal arrows do nothing.
    ''' </summary>
    Private Sub ugCaseloads_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ugCaseloads.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Up
                    ' Marking the key handled stops the grid's own arrow handling from also moving
                    ' the cell.
                    e.Handled = True
                    ugCaseloads.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
                    Return
                Case Keys.Down
                    e.Handled = True
                    ugCaseloads.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
                    Return
                Case Keys.Right
                    e.Handled = True
                    If mDataTable.DefaultView.AllowEdit Then
                        If ugCaseloads.ActiveRow.Selected OrElse ugCaseloads.ActiveCell Is ugCaseloads.ActiveRow.Cells(4) Then
                            ugCaseloads.ActiveRow.Selected = False

                            ugCaseloads.ActiveCell = ugCaseloads.ActiveRow.Cells(1)
                            ugCaseloads.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.FirstCellInRow)
                        Else
                            ugCaseloads.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)
                        End If
                        ugCaseloads.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                    End If
                    Return
                Case Keys.Left
                    e.Handled = True
                    If mDataTable.DefaultView.AllowEdit Then
                        If ugCaseloads.ActiveRow.Selected OrElse ugCaseloads.ActiveCell Is ugCaseloads.ActiveRow.Cells(1) Then
                            ugCaseloads.ActiveRow.Selected = False

                            ugCaseloads.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.FirstCellInRow)
                            ugCaseloads.ActiveCell = ugCaseloads.ActiveRow.Cells(4)
                        Else
                            ugCaseloads.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevCellByTab)
                        End If
                        ugCaseloads.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                    End If
                    Return
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' When the cell cannot be edited, the whole row is selected again, which is the state the Left
    ''' and Right handling checks before wrapping.
    ''' </summary>
    Private Sub ugCaseloads_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles ugCaseloads.AfterEnterEditMode
        Try
            If Not mDataTable.DefaultView.AllowEdit OrElse ugCaseloads.ActiveCell.Column.IsReadOnly Then
                ugCaseloads.ActiveRow.Selected = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Moving onto a disabled column (unserved count or percent) selects the whole row instead of
    ''' that cell.
    ''' </summary>
    Private Sub ugCaseloads_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles ugCaseloads.AfterSelectChange
        Try
            If ugCaseloads.ActiveCell IsNot Nothing AndAlso ugCaseloads.ActiveCell.Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled Then
                ugCaseloads.ActiveRow.Selected = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region


End Class
