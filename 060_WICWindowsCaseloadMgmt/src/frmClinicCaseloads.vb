' Shows and edits estimated caseload counts and priority goals for one fiscal year, either per
' clinic or per agency. BusinessRules.GetCaseloadServiceSite picks the mode, and every method
' reads it again to choose table names, columns and service calls. On load the form fetches the
' fiscal years, builds both grid layouts, fills the year combo newest first and calls
' LoadDataToGrids. That method fetches the year's items as XML, keeps those of visible agencies
' and copies them into two string DataTables bound to the grids. ColumnChanged handlers reformat
' edited numbers, and OK parses the grid text back into the held collections and posts them to the
' save service. The grid layouts must exist before AddEventHandlersToGridColumns runs, because it
' reaches column styles by position.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.CaseloadMgmt
Imports WIC.Common.Utilities
Imports WIC.LocalCache
Imports WIC.Utilities.Mapping
Imports WIC.Utilities
Imports WIC.[Shared].Security

Partial Public Class frmClinicCaseloads

    ''' <summary>
    ''' Only builds the designer controls; loading data and checking permissions wait for the Load
    ''' event.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " Class Member Declarations "

    ''' <summary>
    ''' The Load handler uses Title in clinic mode and Title2 in agency mode.
    ''' </summary>
    Private Const Title As String = "Estimated Caseload(Clinic)"
    Private Const Title2 As String = "Estimated Caseload(Agency)"

    ''' <summary>
    ''' These names are set both as DataTable.TableName in CreateDataTables and as the table style
    ''' MappingName, because the DataGrid applies a table style only when its MappingName equals the
    ''' bound table's name.
    ''' </summary>
    Private Const TableMappingName As String = "ClinicEligiblesItems"
    Private Const AgencyTableMappingName As String = "AgencyEligiblesItems"
    ''' <summary>
    ''' Column names serve as both the DataColumn names and the grid column mappings; in either mode
    ''' the name column is index 0.
    ''' </summary>
    Private Const ClinicColumnName As String = "ServiceSite"

    Private Const AgencyColumnName As String = "Agency"
    Private Const ClinicColumnHeading As String = "Clinic"
    Private Const AgencyColumnHeading As String = "Agency"

    ''' <summary>
    ''' The agency name column reuses this width, so both modes give the first column the same size.
    ''' </summary>
    Private Const ClinicColumnWidth As Integer = 130
    Private Const PregnantColumnName As String = "PregnantWomanCount"
    Private Const PregnantColumnHeading As String = "Pregnant |"
    Private Const PregnantColumnWidth As Integer = 60
    Private Const PostPartumColumnName As String = "PostPartumWomanCount"
    Private Const PostPartumColumnHeading As String = "Postpartum |"
    Private Const PostPartumColumnWidth As Integer = 70
    Private Const InfantColumnName As String = "InfantCount"
    Private Const InfantColumnHeading As String = "Infants |"
    Private Const InfantColumnWidth As Integer = 60
    Private Const ChildrenColumnName As String = "ChildrenCount"
    Private Const ChildrenColumnHeading As String = "Children |"
    Private Const ChildrenColumnWidth As Integer = 60
    Private Const TotalColumnName As String = "Total"
    Private Const TotalColumnHeading As String = "Total |"
    Private Const TotalColumnWidth As Integer = 70

    Private Const ClinicIDColumnName As String = "Clinic"
    Private Const ClinicIDColumnHeading As String = "Clinic"
    Private Const AgencyIDColumnName As String = "Agency"
    Private Const AgencyIDColumnHeading As String = "Agency"

    Private Const ClinicIDColumnWidth As Integer = 220
    Private Const Priority1ColumnName As String = "Priority1"
    Private Const Priority1ColumnHeading As String = "Priority 1 |"
    Private Const Priority1ColumnWidth As Integer = 70
    Private Const Priority2ColumnName As String = "Priority2"
    Private Const Priority2ColumnHeading As String = "Priority 2 |"
    Private Const Priority2ColumnWidth As Integer = 70
    Private Const Priority3ColumnName As String = "Priority3"
    Private Const Priority3ColumnHeading As String = "Priority 3 |"
    Private Const Priority3ColumnWidth As Integer = 70

    ''' <summary>
    ''' Caps typing in each editable cell at 7 characters, so the largest count that can be typed
    ''' without separators is 9999999.
    ''' </summary>
    Private Const TextBoxMaxLength As Integer = 7

    Private mResourceManager As WIC.Common.ResourceManager
    Private mBrokenRules As DRALENIA.BPDS.Rules
    Private mFiscalYearItems As FiscalYearItems
    ''' <summary>
    ''' Holds only the items of visible agencies, in the same order as the grid rows. btnOK writes
    ''' edits back by row index, so that order must not change while the form is open.
    ''' </summary>
    Private mClinicEligiblesItems As ClinicEligiblesItems
    ''' <summary>
    ''' Agency-mode counterpart. btnOK matches its entries to grid rows by the agency id at the
    ''' start of each row label, not by position.
    ''' </summary>
    Private mAgencyEligiblesItems As AgencyEligiblesItems
    ''' <summary>
    ''' Backs the estimated eligibles grid, with columns name, four counts and total (0 to 5), all
    ''' stored as formatted strings.
    ''' </summary>
    Private mDataTable1 As DataTable
    ''' <summary>
    ''' Backs the high-risk goals grid, with columns name and Priority1 to Priority3 (0 to 3).
    ''' </summary>
    Private mDataTable2 As DataTable
    Private mDataTable3 As DataTable
    Private mDataTable4 As DataTable
    Private mDataTable5 As DataTable
    Private mDataTable6 As DataTable
    ''' <summary>
    ''' mServiceSites and mAgencies are lookup caches refilled on each data load. GetClinicName and
    ''' GetAgencyName search them, so they must be filled before any row label is built.
    ''' </summary>
    Private mServiceSites As ServiceSites
    Private mAgencies As Agencies

#End Region

#Region " Class Methods "
    ''' <summary>
    ''' Builds the estimated eligibles table style: a name column and four editable count textboxes
    ''' at indices 1 to 4, then the total at index 5. Disabled sorting keeps grid rows in collection
    ''' order, which btnOK's index matching needs.
    ''' </summary>
    Private Sub LoadEligibleEstimatesGridLayout()

        Dim tableStyle As New DataGridTableStyle
        Try
            tableStyle.RowHeadersVisible = False
            tableStyle.AllowSorting = False

            ' The mapping name and first column must match the table that CreateDataTables builds
            ' for the same mode, or the grid falls back to its default layout.
            If BusinessRules.GetCaseloadServiceSite Then
                tableStyle.MappingName = TableMappingName
                Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, _
                                                              ClinicColumnName, _
                                                              ClinicColumnHeading, _
                                                              ClinicColumnWidth, _
                                                              "", _
                                                              HorizontalAlignment.Left, _
                                                              False)
            Else
                tableStyle.MappingName = AgencyTableMappingName
                Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, _
                                                              AgencyColumnName, _
                                                              AgencyColumnHeading, _
                                                              ClinicColumnWidth, _
                                                              "", _
                                                              HorizontalAlignment.Left, _
                                                              False)
            End If

            ' Each count column is a textbox capped at TextBoxMaxLength.
            ' AddEventHandlersToGridColumns later casts these same positions to
            ' DataGridTextBoxColumn.
            Windows.Common.GuiUtils.AddTextboxColumnToTableStyle(tableStyle, _
                                                     PregnantColumnName, _
                                                     PregnantColumnHeading, _
                                                     PregnantColumnWidth, _
                                                     TextBoxMaxLength, _
                                                     HorizontalAlignment.Left)

            Windows.Common.GuiUtils.AddTextboxColumnToTableStyle(tableStyle, _
                                                     PostPartumColumnName, _
                                                     PostPartumColumnHeading, _
                                                     PostPartumColumnWidth, _
                                                     TextBoxMaxLength, _
                                                     HorizontalAlignment.Left)

            Windows.Common.GuiUtils.AddTextboxColumnToTableStyle(tableStyle, _
                                                     InfantColumnName, _
                                                     InfantColumnHeading, _
                                                     InfantColumnWidth, _
                                                     TextBoxMaxLength, _
                                                     HorizontalAlignment.Left)

            Windows.Common.GuiUtils.AddTextboxColumnToTableStyle(tableStyle, _
                                                     ChildrenColumnName, _
                                                     ChildrenColumnHeading, _
                                                     ChildrenColumnWidth, _
                                                     TextBoxMaxLength, _
                                                     HorizontalAlignment.Left)

            Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, _
                                                          TotalColumnName, _
                                                          TotalColumnHeading, _
                                                          TotalColumnWidth, _
                                                          "", _
                                                          HorizontalAlignment.Right, _
                                                          False)

            ' Overrides the Left alignment passed when the four count columns were created, so
            ' numbers line up on the right like the total column.
            tableStyle.GridColumnStyles(1).Alignment = HorizontalAlignment.Right
            tableStyle.GridColumnStyles(2).Alignment = HorizontalAlignment.Right
            tableStyle.GridColumnStyles(3).Alignment = HorizontalAlignment.Right
            tableStyle.GridColumnStyles(4).Alignment = HorizontalAlignment.Right

            ' The style is added only once per form, because the Load handler calls this method
            ' only once.
            dgEstimatedEligibles.TableStyles.Add(tableStyle)
            dgEstimatedEligibles.AllowNavigation = False
        Catch ex As Exception
            'throw the exception to the calling method
            Throw ex
        Finally
            tableStyle = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds fresh tables on every data load, replacing the old ones. Each column is typed String
    ''' so that values like "1,234" can be stored as shown. The table names must match the mapping
    ''' names used by the layout methods.
    ''' </summary>
    Private Sub CreateDataTables()

        'Create the data table for Estimated eligibles
        mDataTable1 = New DataTable

        If BusinessRules.GetCaseloadServiceSite Then
            mDataTable1.TableName = TableMappingName
            'Add the Clinic Column
            mDataTable1.Columns.Add( _
                New DataColumn(ClinicColumnName, System.Type.GetType("System.String")))
        Else
            mDataTable1.TableName = AgencyTableMappingName
            'Add the Agency Column
            mDataTable1.Columns.Add( _
                New DataColumn(AgencyColumnName, System.Type.GetType("System.String")))
        End If

        'Pregnant count column
        mDataTable1.Columns.Add( _
            New DataColumn(PregnantColumnName, System.Type.GetType("System.String")))

        'Postpartum count column
        mDataTable1.Columns.Add( _
            New DataColumn(PostPartumColumnName, System.Type.GetType("System.String")))

        'Infant count column
        mDataTable1.Columns.Add( _
            New DataColumn(InfantColumnName, System.Type.GetType("System.String")))

        'Children count column
        mDataTable1.Columns.Add( _
            New DataColumn(ChildrenColumnName, System.Type.GetType("System.String")))

        'Total count
        mDataTable1.Columns.Add( _
            New DataColumn(TotalColumnName, System.Type.GetType("System.String")))


        '-----------------------------------------------------------------------
        mDataTable2 = New DataTable

        ' The first column follows the same mode choice as mDataTable1, so row i in both tables
        ' names the same clinic or agency.
        If BusinessRules.GetCaseloadServiceSite Then
            mDataTable2.TableName = TableMappingName
            'Add the Clinic Column
            mDataTable2.Columns.Add( _
                New DataColumn(ClinicColumnName, System.Type.GetType("System.String")))
        Else
            mDataTable2.TableName = AgencyTableMappingName
            'Add the Agency Column
            mDataTable2.Columns.Add( _
                New DataColumn(AgencyColumnName, System.Type.GetType("System.String")))
        End If

        'Add the Priority1 Column
        mDataTable2.Columns.Add( _
            New DataColumn(Priority1ColumnName, System.Type.GetType("System.String")))

        'Add the Priority2 Column
        mDataTable2.Columns.Add( _
            New DataColumn(Priority2ColumnName, System.Type.GetType("System.String")))

        'Add the Priority3 Column
        mDataTable2.Columns.Add( _
            New DataColumn(Priority3ColumnName, System.Type.GetType("System.String")))

    End Sub
    ''' <summary>
    ''' Builds the high-risk goals table style: a name column followed by three editable priority
    ''' textboxes at indices 1 to 3.
    ''' </summary>
    Private Sub LoadHighRiskGoalsGridLayout()
        Dim tableStyle As New DataGridTableStyle
        Try

            tableStyle.RowHeadersVisible = False
            tableStyle.AllowSorting = False

            If BusinessRules.GetCaseloadServiceSite Then
                tableStyle.MappingName = TableMappingName
                Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, _
                                                              ClinicColumnName, _
                                                              ClinicColumnHeading, _
                                                              ClinicColumnWidth, _
                                                              "", _
                                                              HorizontalAlignment.Left, _
                                                              False)
            Else
                tableStyle.MappingName = AgencyTableMappingName
                Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, _
                                                              AgencyColumnName, _
                                                              AgencyColumnHeading, _
                                                              ClinicColumnWidth, _
                                                              "", _
                                                              HorizontalAlignment.Left, _
                                                              False)
            End If

            Windows.Common.GuiUtils.AddTextboxColumnToTableStyle(tableStyle, _
                                                     Priority1ColumnName, _
                                                     Priority1ColumnHeading, _
                                                     Priority1ColumnWidth, _
                                                     TextBoxMaxLength, _
                                                     HorizontalAlignment.Left)

            Windows.Common.GuiUtils.AddTextboxColumnToTableStyle(tableStyle, _
                                                     Priority2ColumnName, _
                                                     Priority2ColumnHeading, _
                                                     Priority2ColumnWidth, _
                                                     TextBoxMaxLength, _
                                                     HorizontalAlignment.Left)

            Windows.Common.GuiUtils.AddTextboxColumnToTableStyle(tableStyle, _
                                                     Priority3ColumnName, _
                                                     Priority3ColumnHeading, _
                                                     Priority3ColumnWidth, _
                                                     TextBoxMaxLength, _
                                                     HorizontalAlignment.Left)

            ' Replaces the Left alignment given at creation, so the priority numbers align on the
            ' right.
            tableStyle.GridColumnStyles(1).Alignment = HorizontalAlignment.Right
            tableStyle.GridColumnStyles(2).Alignment = HorizontalAlignment.Right
            tableStyle.GridColumnStyles(3).Alignment = HorizontalAlignment.Right

            dgHighRiskGoals.TableStyles.Add(tableStyle)
            dgHighRiskGoals.AllowNavigation = False
        Catch ex As Exception
            'throw the exception to the calling method
            Throw ex
        Finally
            tableStyle = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds the fiscal year combo to mFiscalYearItems sorted descending by id, so index 0 is
    ''' always the newest year. The read-only check and New Year button both rely on that.
    ''' </summary>
    Private Sub LoadFiscalYears()
        Dim operex As Exception
        Try

            ' With no fiscal years the combo is left as it was.
            If mFiscalYearItems.Count > 0 Then
                mFiscalYearItems.Sort("FiscalYearId" _
                                      , DRALENIA.BPDS.DataAccess.SortDirection.DESC)

                With cboFiscalYears
                    ' Unbinding and clearing before rebinding, with a new BindingContext, drops
                    ' the old binding and position. This lets the same collection be rebound after
                    ' New Year adds an item.
                    .DataSource = Nothing
                    .BindingContext = Nothing
                    .Items.Clear()

                    .BindingContext = New BindingContext
                    .DataSource = mFiscalYearItems
                    .ValueMember = "FiscalYearId"
                    .DisplayMember = "FiscalYearId"
                    ' Setting the index here in code does not raise SelectionChangeCommitted, so
                    ' callers must load the grids themselves.
                    .SelectedIndex = 0

                End With
                cboFiscalYears.Refresh()
            End If
        Catch operex

            'throw exception to the calling method
            Throw operex
        End Try
    End Sub

    ''' <summary>
    ''' Reloads both grids for the selected fiscal year. It fetches the year's items as XML and
    ''' keeps those whose agency is visible. It fills new DataTables with formatted text and binds
    ''' them, then sets read-only for past years and attaches edit handlers for the current year. If
    ''' the service returns no items, both grids stay unbound.
    ''' </summary>
    Private Sub LoadDataToGrids()

        Dim localData As LocalReferenceData
        Dim agencyFilters As DRALENIA.BPDS.DataAccess.Filters
        Dim dRow, dRow1 As DataRow
        Dim ClinicItem As ClinicEligiblesItem
        Dim AgencyItem As AgencyEligiblesItem
        Dim mEligiblesItems As ClinicEligiblesItems
        Dim mAgencyEligiblesItems1 As AgencyEligiblesItems
        Dim visibleAgencies As Agencies
        Dim xmlTranslator As New Translator
        Dim i, j As Integer
        Dim yearId As String

        localData = New LocalReferenceData
        mEligiblesItems = New ClinicEligiblesItems
        mAgencyEligiblesItems1 = New AgencyEligiblesItems
        visibleAgencies = New Agencies

        Try
            'Clear the data grids
            dgEstimatedEligibles.DataSource = Nothing
            dgHighRiskGoals.DataSource = Nothing

            ' With nothing selected the service is asked with an empty year id.
            yearId = CStr(IIf(cboFiscalYears.SelectedValue Is Nothing, String.Empty, CStr(cboFiscalYears.SelectedValue)))

            ' The held collection is recreated on each load, so earlier edits that were not saved
            ' are discarded.
            If BusinessRules.GetCaseloadServiceSite Then
                mClinicEligiblesItems = New ClinicEligiblesItems
                mEligiblesItems.Clear()
                xmlTranslator.fromXML(ServiceAgents.ServiceInstance.CaseLoadServices().GetClinicEligibles(yearId), CType(mEligiblesItems, Object))
            Else
                mAgencyEligiblesItems = New AgencyEligiblesItems
                mAgencyEligiblesItems1.Clear()
                xmlTranslator.fromXML(ServiceAgents.ServiceInstance.CaseLoadServices().GetAgencyEligibles(yearId), CType(mAgencyEligiblesItems1, Object))
            End If
            If BusinessRules.GetCaseloadServiceSite Then
                If mEligiblesItems.Count > 0 Then
                    agencyFilters = New DRALENIA.BPDS.DataAccess.Filters
                    ' Keeps only agencies whose HiddenAgency flag is "N". Items of other agencies
                    ' never reach the grid or the save call.
                    agencyFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("HiddenAgency", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "N"), DRALENIA.BPDS.DataAccess.ComparerType.[And])
                    localData.GetData(LocalReferenceData.TableEnum.Agency, AgencyMapping.GetMappings, visibleAgencies, agencyFilters, False)

                    ' Agencies form the outer loop, so rows are grouped by agency in the order
                    ' visibleAgencies returns them. Within each agency, rows follow ascending
                    ' ServiceSiteId from the sort.
                    mEligiblesItems.Sort("ServiceSiteId", DRALENIA.BPDS.DataAccess.SortDirection.ASC)
                    For j = 0 To visibleAgencies.Count - 1
                        For i = 0 To mEligiblesItems.Count - 1
                            If visibleAgencies(j).AgencyId = mEligiblesItems(i).AgencyId Then
                                mClinicEligiblesItems.Add(mEligiblesItems(i))
                            End If
                        Next
                    Next

                    ' The tables must exist before rows are built. Because they are new objects,
                    ' no ColumnChanged handler from an earlier load is attached to them.
                    CreateDataTables()
                    mServiceSites = New ServiceSites
                    ' Both caches are refilled here, before the loop below calls GetClinicName for
                    ' each row.
                    localData.GetData(LocalReferenceData.TableEnum.ServiceSite, ServiceSiteMapping.GetMappings(), mServiceSites, Nothing, False)
                    mAgencies = New Agencies
                    localData.GetData(LocalReferenceData.TableEnum.Agency, AgencyMapping.GetMappings(), mAgencies, Nothing, False)
                    For Each ClinicItem In mClinicEligiblesItems
                        dRow = mDataTable1.NewRow
                        dRow1 = mDataTable2.NewRow

                        With ClinicItem
                            ' The label is "<site id> - <name>". If no cached site matches, the
                            ' name is empty and the label ends with " - ".
                            dRow.Item(0) = .ServiceSiteId & " - " & GetClinicName(.AgencyId, .ServiceSiteId)
                            dRow.Item(1) = Format(.PregnantWomanCount, "#,##0")
                            dRow.Item(2) = Format(.PostPartumWomanCount, "#,##0")
                            dRow.Item(3) = Format(.InfantCount, "#,##0")
                            dRow.Item(4) = Format(.ChildrenCount, "#,##0")
                            ' The total is computed from the four counts, not read from the item.
                            ' For example, 120 + 80 + 1500 + 2300 becomes "4,000", and "#,##0"
                            ' turns zero into "0".
                            dRow.Item(5) = Format((.PregnantWomanCount + _
                                                .PostPartumWomanCount + _
                                                .InfantCount + _
                                                .ChildrenCount), "#,##0")

                            ' Both grids show the same label, so row i in each grid refers to the
                            ' same clinic.
                            dRow1(0) = dRow(0)
                            dRow1(1) = Format(.Priority1, "#,##0")
                            dRow1(2) = Format(.Priority2, "#,##0")
                            dRow1(3) = Format(.Priority3, "#,##0")

                            mDataTable1.Rows.Add(dRow)
                            mDataTable2.Rows.Add(dRow1)

                        End With
                    Next

                    ' Blocking new rows keeps the grid from growing a blank row, which btnOK would
                    ' otherwise try to parse.
                    mDataTable1.DefaultView.AllowNew = False
                    dgEstimatedEligibles.DataSource = mDataTable1.DefaultView

                    mDataTable2.DefaultView.AllowNew = False
                    dgHighRiskGoals.DataSource = mDataTable2.DefaultView

                    'Make the grids read-only for a past fiscal year

                    If Val(CStr(cboFiscalYears.SelectedValue)) < Val(cboFiscalYears.Items.Item(0).FiscalYearId) Then
                        ' Reached when the selected year id is below the first combo entry, which
                        ' is the newest year after the descending sort. Past years are shown but
                        ' cannot be edited.
                        dgEstimatedEligibles.ReadOnly = True
                        dgHighRiskGoals.ReadOnly = True
                    Else
                        dgEstimatedEligibles.ReadOnly = False
                        dgHighRiskGoals.ReadOnly = False
                        ' Edit handlers are attached only when the selected year is the newest.
                        AddEventHandlersToGridColumns()
                    End If
                End If
            ElseIf mAgencyEligiblesItems1.Count > 0 Then
                ' Agency mode repeats the visibility filter on agency items, sorted ascending by
                ' AgencyId.
                agencyFilters = New DRALENIA.BPDS.DataAccess.Filters
                agencyFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("HiddenAgency", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "N"), DRALENIA.BPDS.DataAccess.ComparerType.[And])
                localData.GetData(LocalReferenceData.TableEnum.Agency, AgencyMapping.GetMappings, visibleAgencies, agencyFilters, False)
                mAgencyEligiblesItems1.Sort("AgencyId", DRALENIA.BPDS.DataAccess.SortDirection.ASC)
                For j = 0 To visibleAgencies.Count - 1
                    For i = 0 To mAgencyEligiblesItems1.Count - 1
                        If visibleAgencies(j).AgencyId = mAgencyEligiblesItems1(i).AgencyId Then
                            mAgencyEligiblesItems.Add(mAgencyEligiblesItems1(i))

                        End If
                    Next
                Next

                CreateDataTables()
                mServiceSites = New ServiceSites
                localData.GetData(LocalReferenceData.TableEnum.ServiceSite, ServiceSiteMapping.GetMappings(), mServiceSites, Nothing, False)
                mAgencies = New Agencies
                localData.GetData(LocalReferenceData.TableEnum.Agency, AgencyMapping.GetMappings(), mAgencies, Nothing, False)
                For Each AgencyItem In mAgencyEligiblesItems
                    dRow = mDataTable1.NewRow
                    dRow1 = mDataTable2.NewRow

                    With AgencyItem
                        ' The label is "<agency id> - <name>" with apostrophes removed from the
                        ' name. btnOK later reads the id back from the text before the hyphen.
                        dRow.Item(0) = .AgencyId & " - " & GetAgencyName(.AgencyId).Replace("'", "")
                        dRow.Item(1) = Format(.PregnantWomanCount, "#,##0")
                        dRow.Item(2) = Format(.PostPartumWomanCount, "#,##0")
                        dRow.Item(3) = Format(.InfantCount, "#,##0")
                        dRow.Item(4) = Format(.ChildrenCount, "#,##0")
                        dRow.Item(5) = Format((.PregnantWomanCount + _
                                            .PostPartumWomanCount + _
                                            .InfantCount + _
                                            .ChildrenCount), "#,##0")

                        dRow1(0) = .AgencyId & " - " & GetAgencyName(.AgencyId).Replace("'", "")
                        dRow1(1) = Format(.Priority1, "#,##0")
                        dRow1(2) = Format(.Priority2, "#,##0")
                        dRow1(3) = Format(.Priority3, "#,##0")

                        mDataTable1.Rows.Add(dRow)
                        mDataTable2.Rows.Add(dRow1)

                    End With
                Next

                mDataTable1.DefaultView.AllowNew = False
                dgEstimatedEligibles.DataSource = mDataTable1.DefaultView

                mDataTable2.DefaultView.AllowNew = False
                dgHighRiskGoals.DataSource = mDataTable2.DefaultView

                'Make the grids read-only for a past fiscal year

                If Val(CStr(cboFiscalYears.SelectedValue)) < Val(cboFiscalYears.Items.Item(0).FiscalYearId) Then
                    ' A past year is read-only for everyone.
                    dgEstimatedEligibles.ReadOnly = True
                    dgHighRiskGoals.ReadOnly = True
                Else
                    ' For the newest year, users with read-only access to the state overhead
                    ' feature get read-only grids. The edit handlers are still attached below.
                    If Not ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.READONLY, Security.FeatureTypeEnum.STATE_OVERHEAD) Then
                        dgEstimatedEligibles.ReadOnly = False
                        dgHighRiskGoals.ReadOnly = False
                    Else
                        dgEstimatedEligibles.ReadOnly = True
                        dgHighRiskGoals.ReadOnly = True

                    End If


                    AddEventHandlersToGridColumns()
                End If
            End If

            ' The grids are refreshed in both modes, even when nothing was bound.
            dgEstimatedEligibles.Refresh()
            dgHighRiskGoals.Refresh()

        Catch operex As Exception
            'throw the exception to the calling method
            Throw operex
        Finally
            localData = Nothing
            xmlTranslator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the name of the first cached service site matching both the agency id and the site
    ''' id, or an empty string. mServiceSites must already be filled by LoadDataToGrids.
    ''' </summary>
    Private Function GetClinicName(ByVal agencyID As String, ByVal clinicID As String) As String
        Dim matchingSites As New ServiceSites
        Dim searchFilters As New DRALENIA.BPDS.DataAccess.Filters
        Try
            'setup the filters
            searchFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, agencyID), DRALENIA.BPDS.DataAccess.ComparerType.[And])
            searchFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ServiceSiteId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, clinicID), DRALENIA.BPDS.DataAccess.ComparerType.[And])

            'search and populate it
            matchingSites = CType(mServiceSites.Search(searchFilters), ServiceSites)

            If matchingSites.Count > 0 Then
                Return matchingSites(0).Name
            Else
                Return String.Empty
            End If

        Catch ex As Exception
            Throw ex
        Finally
            searchFilters = Nothing
            matchingSites = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the name of the first cached agency whose id equals agencyID, or an empty string if
    ''' there is none. mAgencies must already be filled.
    ''' </summary>
    Private Function GetAgencyName(ByVal agencyID As String) As String
        Dim matchingAgencies As New Agencies
        Dim searchFilters As New DRALENIA.BPDS.DataAccess.Filters
        Try
            'setup the filters
            searchFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, agencyID), DRALENIA.BPDS.DataAccess.ComparerType.[And])

            'search and populate it
            matchingAgencies = CType(mAgencies.Search(searchFilters), Agencies)

            If matchingAgencies.Count > 0 Then
                Return matchingAgencies(0).Name
            Else
                Return String.Empty
            End If

        Catch ex As Exception
            Throw ex
        Finally
            searchFilters = Nothing
            matchingAgencies = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Attaches the ColumnChanged handlers that reformat edited values. It also caps each editable
    ''' textbox at TextBoxMaxLength and routes its key presses to GridColumns_KeyPress. Both table
    ''' styles must already exist, since columns 1 to 4 and 1 to 3 are cast to
    ''' DataGridTextBoxColumn.
    ''' </summary>
    Private Sub AddEventHandlersToGridColumns()
        Dim textBoxCol1 As DataGridTextBoxColumn
        Dim textBoxCol2 As DataGridTextBoxColumn
        Dim textBoxCol3 As DataGridTextBoxColumn
        Dim textBoxCol4 As DataGridTextBoxColumn
        Dim textBoxCol5 As DataGridTextBoxColumn
        Dim textBoxCol6 As DataGridTextBoxColumn
        Dim textBoxCol7 As DataGridTextBoxColumn

        Try

            'setup changed event handlers for DataTable1 and DataTable2
            AddHandler mDataTable1.ColumnChanged, AddressOf dgEstimatedEligibles_CurrentCellChanged
            ' The tables are new after each CreateDataTables call, so each ColumnChanged handler
            ' is attached once per table.
            AddHandler mDataTable2.ColumnChanged, AddressOf dgHighRiskGoals_CurrentCellChanged

            ' Columns 1 to 4 are the count columns, and the name and total columns are left alone.
            ' The column objects live in the table style for the whole form.
            textBoxCol1 = CType(dgEstimatedEligibles.TableStyles(0).GridColumnStyles(1), DataGridTextBoxColumn)
            textBoxCol2 = CType(dgEstimatedEligibles.TableStyles(0).GridColumnStyles(2), DataGridTextBoxColumn)
            textBoxCol3 = CType(dgEstimatedEligibles.TableStyles(0).GridColumnStyles(3), DataGridTextBoxColumn)
            textBoxCol4 = CType(dgEstimatedEligibles.TableStyles(0).GridColumnStyles(4), DataGridTextBoxColumn)

            textBoxCol1.TextBox.MaxLength = TextBoxMaxLength

            If textBoxCol1 IsNot Nothing Then
                ' The textbox outlives each data load. Removing the handler before adding it keeps
                ' repeated loads from stacking extra KeyPress handlers.
                RemoveHandler textBoxCol1.TextBox.KeyPress, AddressOf GridColumns_KeyPress
                AddHandler textBoxCol1.TextBox.KeyPress, AddressOf GridColumns_KeyPress

            End If

            textBoxCol2.TextBox.MaxLength = TextBoxMaxLength

            If textBoxCol2 IsNot Nothing Then
                RemoveHandler textBoxCol2.TextBox.KeyPress, AddressOf GridColumns_KeyPress
                AddHandler textBoxCol2.TextBox.KeyPress, AddressOf GridColumns_KeyPress

            End If

            textBoxCol3.TextBox.MaxLength = TextBoxMaxLength

            If textBoxCol3 IsNot Nothing Then
                RemoveHandler textBoxCol3.TextBox.KeyPress, AddressOf GridColumns_KeyPress
                AddHandler textBoxCol3.TextBox.KeyPress, AddressOf GridColumns_KeyPress

            End If

            textBoxCol4.TextBox.MaxLength = TextBoxMaxLength

            If textBoxCol4 IsNot Nothing Then
                RemoveHandler textBoxCol4.TextBox.KeyPress, AddressOf GridColumns_KeyPress
                AddHandler textBoxCol4.TextBox.KeyPress, AddressOf GridColumns_KeyPress
            End If


            ' Columns 1 to 3 of the goals grid are the three priority textboxes.
            textBoxCol5 = CType(dgHighRiskGoals.TableStyles(0).GridColumnStyles(1), DataGridTextBoxColumn)
            textBoxCol6 = CType(dgHighRiskGoals.TableStyles(0).GridColumnStyles(2), DataGridTextBoxColumn)
            textBoxCol7 = CType(dgHighRiskGoals.TableStyles(0).GridColumnStyles(3), DataGridTextBoxColumn)

            textBoxCol5 = CType(dgHighRiskGoals.TableStyles(0).GridColumnStyles(1), DataGridTextBoxColumn)

            textBoxCol5.TextBox.MaxLength = TextBoxMaxLength

            If textBoxCol5 IsNot Nothing Then
                RemoveHandler textBoxCol5.TextBox.KeyPress, AddressOf GridColumns_KeyPress
                AddHandler textBoxCol5.TextBox.KeyPress, AddressOf GridColumns_KeyPress

            End If

            textBoxCol6 = CType(dgHighRiskGoals.TableStyles(0).GridColumnStyles(2), DataGridTextBoxColumn)
            textBoxCol6.TextBox.MaxLength = TextBoxMaxLength

            If textBoxCol6 IsNot Nothing Then
                RemoveHandler textBoxCol6.TextBox.KeyPress, AddressOf GridColumns_KeyPress
                AddHandler textBoxCol6.TextBox.KeyPress, AddressOf GridColumns_KeyPress

            End If

            textBoxCol7 = CType(dgHighRiskGoals.TableStyles(0).GridColumnStyles(3), DataGridTextBoxColumn)
            textBoxCol7.TextBox.MaxLength = TextBoxMaxLength

            If textBoxCol7 IsNot Nothing Then
                RemoveHandler textBoxCol7.TextBox.KeyPress, AddressOf GridColumns_KeyPress
                AddHandler textBoxCol7.TextBox.KeyPress, AddressOf GridColumns_KeyPress
            End If

        Catch ex As Exception
            Throw ex
        End Try


    End Sub

#End Region

#Region " Event Handlers "
    ''' <summary>
    ''' Sets up help and the icon, chooses the title by mode and fetches fiscal years. It builds
    ''' both grid layouts once, then loads the combo and the data. A final permission check
    ''' overrides any edit rights LoadDataToGrids granted. Failures go to HandleException with the
    ''' form title.
    ''' </summary>
    Private Sub frmClinicCaseloads_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim xmlTranslator As New Translator

        Me.Cursor = Cursors.WaitCursor

        'help integration
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICEXE, _
                                                                                                                      HelpIntegration.MainExecutableModeEnum.CHMOnly)

        ' Help opens by topic id for the whole form until the tab handler switches the keyword.
        HelpProvider1.SetHelpKeyword(Me, "200100")
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

        Try

            mResourceManager = New WIC.Common.ResourceManager

            Me.Icon = mResourceManager.GetIcon(4135D)

            If BusinessRules.GetCaseloadServiceSite Then
                Me.Text = Title

            Else

                Me.Text = Title2
            End If

            mFiscalYearItems = New FiscalYearItems()
            ' The fiscal year list must be filled before the layouts and combo are built, because
            ' LoadFiscalYears reads it.
            xmlTranslator.fromXML(ServiceAgents.ServiceInstance.CaseLoadServices().GetFiscalYears(), CType(mFiscalYearItems, DRALENIA.BPDS.BusinessObjectCollection))

            'Load the layout for the estimated eligibles grid
            LoadEligibleEstimatesGridLayout()

            'Load the layout for the high risk goals grid
            LoadHighRiskGoalsGridLayout()

            ' With no fiscal years, nothing is loaded and the grids stay empty.
            If mFiscalYearItems.Count > 0 Then
                'Load the fiscal year combo box
                LoadFiscalYears()

                ' New Year is enabled only while the newest year, index 0, is selected.
                btnNewYear.Enabled = (cboFiscalYears.SelectedIndex = 0)

                'Load the caseload data
                LoadDataToGrids()
            End If

            'Make the grids read-only and hide the Ok button if the user 
            'may not edit

            If Not ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.WRITE, Security.FeatureTypeEnum.STATE_OVERHEAD) Then
                ' Without write access to the state overhead feature, both grids become read-only.
                ' OK is hidden and Cancel is relabelled, whatever LoadDataToGrids decided.
                dgEstimatedEligibles.ReadOnly = True
                dgHighRiskGoals.ReadOnly = True
                btnOK.Visible = False
                btnCancel.Text = "Close"
            End If

        Catch operEx As Exception
            HandleException(operEx, Me.Text)

        Finally
            xmlTranslator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Creates the year after the newest one through the caseload service. It adds the result to
    ''' the held list, rebinds the combo so the new year comes first and is selected, and reloads
    ''' the grids.
    ''' </summary>
    Private Sub btnNewYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewYear.Click
        Dim xmlTranslator As New Translator
        Dim yearID As String
        Dim fiscalYear As FiscalYearItem

        ' Write access is checked before any cursor change or prompt, so a refused user sees only
        ' the message.
        If Not ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.WRITE, Security.FeatureTypeEnum.STATE_OVERHEAD) Then
            MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5122D)), MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        'set appStarting cursor (hourglass)
        Me.Cursor = Cursors.WaitCursor

        Try

            'Confirm the action first
            If MessageBox.Show(mResourceManager.GetString(10438D) _
                                , Me.Text _
                                , MessageBoxButtons.YesNo _
                                , MessageBoxIcon.Question) = DialogResult.Yes Then

                If cboFiscalYears.Items.Count > 0 Then
                    ' The next id is the first combo entry plus one, so a newest year N gives N+1,
                    ' because the list is sorted descending.
                    yearID = (CType(cboFiscalYears.Items.Item(0).FiscalYearId, Integer) + 1).ToString

                Else
                    ' With an empty combo, the current calendar year is used instead.
                    yearID = Today.Date.Year.ToString

                End If

                fiscalYear = New FiscalYearItem

                'Invoke caseload services to save a new fiscal year
                ServiceAgents.ServiceInstance.CaseLoadServices().Timeout = -1
                ' Timeout is set on the service proxy before the save call. The returned XML is
                ' read into a new FiscalYearItem, which is then added to the held list.
                xmlTranslator.fromXML(ServiceAgents.ServiceInstance.CaseLoadServices().SaveFiscalYear(yearID), CType(fiscalYear, DRALENIA.BPDS.BusinessObject))

                'Insert the new fiscal item
                mFiscalYearItems.Add(fiscalYear)

                'Reload the fiscal year combo box
                LoadFiscalYears()

                'Load the grids
                LoadDataToGrids()

            End If

        Catch operEx As Exception
            HandleException(operEx, Me.Text)
        Finally
            xmlTranslator = Nothing
            'reset the cursor to the default
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user commits a choice, not when code sets
    ''' SelectedIndex, so loading the combo does not trigger a second data load.
    ''' </summary>
    Private Sub cboFiscalYears_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFiscalYears.SelectionChangeCommitted
        Dim xmlTranslator As New Translator
        Me.Cursor = Cursors.WaitCursor

        Try
            'Load the selected year generated data into the tabs and grid cells
            LoadDataToGrids()

            ' LoadDataToGrids may make the newest year editable, so write permission is applied
            ' again afterwards.
            If Not ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.WRITE, Security.FeatureTypeEnum.STATE_OVERHEAD) Then
                dgEstimatedEligibles.ReadOnly = True
                dgHighRiskGoals.ReadOnly = True
            End If

            ' Keeps New Year available only for the newest year, as in the Load handler.
            btnNewYear.Enabled = (cboFiscalYears.SelectedIndex = 0)

        Catch operEx As Exception
            HandleException(operEx, Me.Text)
        Finally
            xmlTranslator = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Copies grid text back into the held item collection and posts it as XML to the mode's save
    ''' service. It reads the reply into the same collection and sets DialogResult to OK, which
    ''' closes a form shown modally. Cells are parsed by removing commas before CInt, so "1,234"
    ''' becomes 1234.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim xmlTranslator As New Translator
        Dim xml As String
        Dim i As Integer
        Dim clinicID, agencyID As String
        Dim IsClinicEligibles As Boolean

        If Not ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.WRITE, Security.FeatureTypeEnum.STATE_OVERHEAD) Then
            MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5122D)), MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The mode is read once, so every step of this save uses the same branch.
        IsClinicEligibles = BusinessRules.GetCaseloadServiceSite

        Try
            'if clinic eligibles , then save the clinic eligibles items and send them back to the calling form
            Dim clinicEligible As ClinicEligiblesItem
            If IsClinicEligibles Then
                For i = 0 To mClinicEligiblesItems.Count - 1
                    clinicEligible = mClinicEligiblesItems(i)

                    ' Clinic rows are matched by position: grid row i maps to item i, which holds
                    ' because rows were added in collection order and sorting is off. The bound
                    ' checks skip items beyond the grid's rows.
                    If i < dgEstimatedEligibles.RowCount Then
                        ' The grid column order here must match the layout: columns 1 to 4 are
                        ' pregnant, postpartum, infant and children.
                        clinicEligible.PregnantWomanCount = CInt(CStr(dgEstimatedEligibles.Item(i, 1)).Replace(",", String.Empty))
                        clinicEligible.PostPartumWomanCount = CInt(CStr(dgEstimatedEligibles.Item(i, 2)).Replace(",", String.Empty))
                        clinicEligible.InfantCount = CInt(CStr(dgEstimatedEligibles.Item(i, 3)).Replace(",", String.Empty))
                        clinicEligible.ChildrenCount = CInt(CStr(dgEstimatedEligibles.Item(i, 4)).Replace(",", String.Empty))
                    End If

                    If i < dgHighRiskGoals.RowCount Then
                        clinicEligible.Priority1 = CInt(CStr(dgHighRiskGoals.Item(i, 1)).Replace(",", String.Empty))
                        clinicEligible.Priority2 = CInt(CStr(dgHighRiskGoals.Item(i, 2)).Replace(",", String.Empty))
                        clinicEligible.Priority3 = CInt(CStr(dgHighRiskGoals.Item(i, 3)).Replace(",", String.Empty))
                    End If

                Next

                'remove blank rows
                mClinicEligiblesItems.Compact()

                xml = String.Empty

                ' The translator writes the collection into xml, which is why xml starts as an
                ' empty string.
                xmlTranslator.toXML(mClinicEligiblesItems, xml)

                'reset the translator
                xmlTranslator = New Translator

                ' The service reply replaces the collection's contents, so later saves send the
                ' values the service returned.
                xmlTranslator.fromXML(ServiceAgents.ServiceInstance.CaseLoadServices().SaveClinicEligibles(xml), CType(mClinicEligiblesItems, Object))

            Else
                Dim j As Integer
                For i = 0 To dgEstimatedEligibles.RowCount - 1

                    ' The id is the label text before " - ". For "12 - Name", IndexOf("-") is 3,
                    ' and minus one for the space gives Substring(0, 2) = "12".
                    clinicID = dgEstimatedEligibles.Item(i, 0).ToString.Substring(0, dgEstimatedEligibles.Item(i, 0).ToString.IndexOf("-") - 1)
                    For j = 0 To mAgencyEligiblesItems.Count - 1
                        agencyID = mAgencyEligiblesItems(j).AgencyId

                        ' Val compares the two ids as numbers, so "07" and "7" match.
                        If Val(clinicID.Trim) = Val(agencyID.Trim) Then
                            With mAgencyEligiblesItems(j)
                                .PregnantWomanCount = CInt(CStr(dgEstimatedEligibles.Item(i, 1)).Replace(",", String.Empty))
                                .PostPartumWomanCount = CInt(CStr(dgEstimatedEligibles.Item(i, 2)).Replace(",", String.Empty))
                                .InfantCount = CInt(CStr(dgEstimatedEligibles.Item(i, 3)).Replace(",", String.Empty))
                                .ChildrenCount = CInt(CStr(dgEstimatedEligibles.Item(i, 4)).Replace(",", String.Empty))
                                .Priority1 = CInt(CStr(dgHighRiskGoals.Item(i, 1)).Replace(",", String.Empty))
                                .Priority2 = CInt(CStr(dgHighRiskGoals.Item(i, 2)).Replace(",", String.Empty))
                                .Priority3 = CInt(CStr(dgHighRiskGoals.Item(i, 3)).Replace(",", String.Empty))

                                ' Only the first agency item with a matching id takes this row's
                                ' values.
                                Exit For
                            End With
                        End If

                    Next
                Next

                'remove blank rows
                mAgencyEligiblesItems.Compact()

                xml = String.Empty

                xmlTranslator.toXML(mAgencyEligiblesItems, xml)

                'reset the translator
                xmlTranslator = New Translator

                ' The agency reply is read back into the held collection, as in clinic mode.
                xmlTranslator.fromXML(ServiceAgents.ServiceInstance.CaseLoadServices().SaveAgencyEligibles(xml), CType(mAgencyEligiblesItems, Object))



            End If

            'tell the calling form ot update itself
            Me.DialogResult = DialogResult.OK

        Catch operEx As Exception
            ' On a failed save the dialog result is not set, so the form stays open with the
            ' user's edits.
            HandleException(operEx, Me.Text)
        Finally
            xmlTranslator = Nothing
            'reset the cursor to the default
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Closes without saving; edits held only in the grids are discarded.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs for each key typed in an editable cell. Marking the event handled drops the character
    ''' before it reaches the textbox, so only characters IsNumericCharacter accepts get in.
    ''' </summary>
    Private Sub GridColumns_KeyPress(ByVal sender As Object, _
                                     ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Me.Cursor = Cursors.WaitCursor

        Try
            'validate the keypress to determine if it is numeric
            'only or control returns may be entered in the text box
            e.Handled = Not IsNumericCharacter(Asc(e.KeyChar))

        Catch operEx As Exception
            HandleException(operEx, Me.Text)

        Finally
            'reset the cursor to the default
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Handles mDataTable1.ColumnChanged, not a grid event. It replaces an empty value with 0,
    ''' recomputes the total in column 5 from the four counts and reformats the edited cell. It uses
    ''' the grid's current column as the edited column.
    ''' </summary>
    Private Sub dgEstimatedEligibles_CurrentCellChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim temp, total, x As Integer
            'Remove any existing dataroweventhandler temporarily 
            'so that the changed event isn't triggered unecessarily
            RemoveHandler mDataTable1.ColumnChanged, AddressOf dgEstimatedEligibles_CurrentCellChanged

            ' The raw value is stored first so it can be read back as an integer. Because the
            ' handler is detached, this write does not re-enter it.
            e.Row.Item(dgEstimatedEligibles.CurrentCell.ColumnNumber) = IIf(e.ProposedValue Is System.DBNull.Value, 0, e.ProposedValue)

            ' If the proposed text is not numeric, CInt fails and HandleException reports it.
            temp = CInt(e.Row.Item(dgEstimatedEligibles.CurrentCell.ColumnNumber))

            total = temp
            'remove format
            For x = 1 To 4
                ' Other columns are already formatted, so their commas are stripped before adding.
                ' If column 2 becomes 150 and the others are "1,200", "30" and "45", the total is
                ' "1,425".
                If x <> dgEstimatedEligibles.CurrentCell.ColumnNumber Then
                    total += CInt(CStr(e.Row(x)).Replace(",", String.Empty))
                End If
            Next

            ' The total and the edited cell are written after the sum, so the loop reads each
            ' other column only once.
            e.Row.Item(5) = Format(total, "#,##0")
            e.Row.Item(dgEstimatedEligibles.CurrentCell.ColumnNumber) = Format(temp, "#,##0")

        Catch operEx As Exception
            HandleException(operEx, Me.Text)

        Finally
            'reset the cursor to the default
            Me.Cursor = Cursors.Default

            'readd the dataroweventhandler
            AddHandler mDataTable1.ColumnChanged, AddressOf dgEstimatedEligibles_CurrentCellChanged
        End Try
    End Sub

    ''' <summary>
    ''' Handles mDataTable2.ColumnChanged. It replaces an empty value with 0 and rewrites the edited
    ''' priority cell with thousands separators, detaching itself so its own write does not re-enter
    ''' it. The Finally block reattaches it even when parsing fails.
    ''' </summary>
    Private Sub dgHighRiskGoals_CurrentCellChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim temp As String
            'Remove any existing dataroweventhandler temporarily 
            'so that the changed event isn't triggered unecessarily
            RemoveHandler mDataTable2.ColumnChanged, AddressOf dgHighRiskGoals_CurrentCellChanged

            ' The value comes straight from the proposed value, and CInt converts it back to an
            ' integer below.
            temp = IIf(e.ProposedValue Is System.DBNull.Value, 0, e.ProposedValue)


            e.Row.Item(dgHighRiskGoals.CurrentCell.ColumnNumber) = Format(CInt(temp), "#,##0")

        Catch operEx As Exception
            HandleException(operEx, Me.Text)

        Finally
            'reset the cursor to the default
            Me.Cursor = Cursors.Default

            'readd the dataroweventhandler
            AddHandler mDataTable2.ColumnChanged, AddressOf dgHighRiskGoals_CurrentCellChanged
        End Try
    End Sub


    ''' <summary>
    ''' Points the help keyword at the page for the tab now shown, replacing the topic id set at
    ''' load.
    ''' </summary>
    Private Sub utcCaseLoads_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles utcCaseLoads.SelectedTabChanged
        If utcCaseLoads.SelectedTab Is UltraTabPageControl1.Tab Then
            HelpProvider1.SetHelpKeyword(Me, "SO\Estimated_Eligibles_SCREEN.htm")
        ElseIf utcCaseLoads.SelectedTab Is UltraTabPageControl2.Tab Then
            HelpProvider1.SetHelpKeyword(Me, "SO\High_Risk_Goal_SCREEN.htm")
        End If

    End Sub
#End Region

End Class
