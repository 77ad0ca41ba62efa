' Lists the vendor reports and, for the chosen row, shows a dialog for criteria and destination,
' reads the data from the vendor service and hands a report definition to
' ReportManager.SendReport. Three rows are tagged with a VendorReportEnum value and have their own
' methods. Every other row is tagged with an entry of the shared ListedReports array, whose
' delegates supply the dialog, the data call and the definition. GenerateSelectedReport dispatches
' on the row's Tag. The Define, DefineRanking, DefineData and DefineMonth helpers turn a service
' answer into a definition, or into Nothing, which the callers show as a no-data message. Dialogs
' are created for each request and disposed in Finally blocks.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Reporting
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting

Namespace Global.WIC.Windows.Vendor

    ''' <summary>
    ''' Lists the vendor reports. A double-click (or Generate) on a row asks for the report's
    ''' criteria and destination, reads the report's data from the vendor service and sends the
    ''' report there.
    ''' </summary>
    Public Class frmVendorReports
        Inherits DRALENIA.BPDS.Windows.Forms.Form

        ''' <summary>The reports of the list, in the order of its rows.</summary>
        Private Enum VendorReportEnum
            ''' <summary>
            ''' The values follow the order of the first three rows added in the Load handler.
            ''' GenerateSelectedReport casts a row's Tag back to this type when the Tag is not a
            ''' ListedReport. TerminatedVendors then goes to its own method, and any other value
            ''' goes to GenerateDateRangeReport.
            ''' </summary>
            TerminatedVendors = 0
            VendorComplaints
            VendorMonitoring
        End Enum

        ''' <summary>
        ''' Also titles the exception and no-data message boxes, because those read Me.Text after
        ''' Load sets it to this value.
        ''' </summary>
        Private Const DialogTitle As String = "Vendor Reports"

        ''' <summary>
        ''' A report listed after the four: its row, whether its dialog asks for a date range (else only
        ''' the destination), and its definition from the dates and parameters (Nothing where no rows).
        ''' </summary>
        Public Class ListedReport
            ''' <summary>
            ''' Name is the row's text and Description its second column. GenerateSelectedReport
            ''' passes the row text on, so Name also becomes the dialog caption and the report-name
            ''' parameter.
            ''' </summary>
            Public ReadOnly Name, Description As String
            ''' <summary>
            ''' Read only on the path without a Dialog. True picks frmReportDialogWithDateRange and
            ''' landscape paper; False picks the destination-only dialog, Date.MinValue dates and
            ''' portrait paper. The Dialog constructors set it True, but their reports never reach
            ''' that path.
            ''' </summary>
            Public ReadOnly AsksDateRange As Boolean
            ''' <summary>
            ''' Takes the start date, end date and report parameters, and returns Nothing when the
            ''' service answered no rows. The month reports in ListedReports read only the start
            ''' date's month and year. Vendor By County uses the year of the end date plus three
            ''' months, so an end date in October of year N asks for N+1, while one in September
            ''' asks for N.
            ''' </summary>
            Public ReadOnly Define As Func(Of Date, Date, IReportParameter(), IReportDefinition)
            ''' <summary>
            ''' A factory rather than a form, so each generation gets a new dialog, which
            ''' GenerateListedReport disposes after use. When this is set, GenerateListedReport
            ''' takes the dialog path and never reads AsksDateRange.
            ''' </summary>
            Public ReadOnly Dialog As Func(Of Form)
            ''' <summary>
            ''' Receives the dialog as Object, so the lambdas in ListedReports reach its members,
            ''' such as CMPListItems or FIType, by late binding. GenerateListedReport tries it
            ''' before Export and Define.
            ''' </summary>
            Public ReadOnly FromDialog As Func(Of Object, IReportParameter(), IReportDefinition)
            ''' <summary>
            ''' Paired with FromDialog: GenerateListedReport calls it only after FromDialog returned
            ''' a definition.
            ''' </summary>
            Public ReadOnly DestinationOf As Func(Of Object, OutputDestination)
            ''' <summary>
            ''' Writes the output itself instead of going through ReportManager. A False result
            ''' means there was nothing to write, and GenerateListedReport shows it as the no-data
            ''' message.
            ''' </summary>
            Public ReadOnly Export As Func(Of Object, Boolean)

            ''' <summary>
            ''' Used directly for reports without a dialog of their own, so Dialog, FromDialog,
            ''' DestinationOf and Export stay Nothing.
            ''' </summary>
            Public Sub New(ByVal name As String, ByVal description As String, ByVal asksDateRange As Boolean, ByVal define As Func(Of Date, Date, IReportParameter(), IReportDefinition))
                Me.Name = name
                Me.Description = description
                Me.AsksDateRange = asksDateRange
                Me.Define = define
            End Sub

            ''' <summary>
            ''' A report with a dialog of its own: one that sends the report itself (no definition), or
            ''' one whose date range and destination (CtlDateRange, CtlReportDestination) give the definition's.
            ''' </summary>
            Public Sub New(ByVal name As String, ByVal description As String, ByVal dialog As Func(Of Form), Optional ByVal define As Func(Of Date, Date, IReportParameter(), IReportDefinition) = Nothing)
                ' AsksDateRange is passed as True only to reuse the first constructor; with Dialog
                ' set it has no effect. When define is Nothing, as for the reports whose dialog
                ' sends the report itself, GenerateListedReport just shows and disposes the
                ' dialog.
                Me.New(name, description, True, define)
                Me.Dialog = dialog
            End Sub

            ''' <summary>
            ''' A report whose own dialog reads its rows itself: the definition of the rows it holds, and its destination.
            ''' </summary>
            Public Sub New(ByVal name As String, ByVal description As String, ByVal dialog As Func(Of Form), ByVal fromDialog As Func(Of Object, IReportParameter(), IReportDefinition), ByVal destinationOf As Func(Of Object, OutputDestination))
                ' Chains through the dialog constructor without a define, so FromDialog is this
                ' report's only way to get a definition.
                Me.New(name, description, dialog)
                Me.FromDialog = fromDialog
                Me.DestinationOf = destinationOf
            End Sub

            ''' <summary>
            ''' A report whose own dialog gives its dates and whose rows go to a workbook with the captions and
            ''' formats the dialog holds (False where there are no rows).
            ''' </summary>
            Public Sub New(ByVal name As String, ByVal description As String, ByVal dialog As Func(Of Form), ByVal export As Func(Of Object, Boolean))
                ' Likewise leaves Define, FromDialog and DestinationOf as Nothing, so only Export
                ' runs after the dialog returns OK.
                Me.New(name, description, dialog)
                Me.Export = export
            End Sub
        End Class

        ''' <summary>
        ''' Shared so the lambdas in the shared ListedReports array can reach the vendor service. It
        ''' reads ServiceInstance on each access instead of keeping a copy.
        ''' </summary>
        Private Shared ReadOnly Property Service() As WIC.ServiceAgents.VendorServices.VendorServices
            Get
                Return WIC.ServiceAgents.ServiceInstance.VendorServices
            End Get
        End Property

        ''' <summary>The other vendor reports, each through the data call its list item and mapping name.</summary>
        Public Shared ReadOnly ListedReports() As ListedReport = {
            New ListedReport("Violation Summary", "Summarizes the vendor violations found in a date range.", Function() New frmGenerateViolationReportSummary, Function(f, t, p) Define(Of ViolationSummaryListItems)(Service.GetViolationSummaryListItems(f, t), Function(i) New ViolationSummaryReportDefinition(i, p))),
            New ListedReport("Authorized Vendors", "Lists the authorized vendors.", False, Function(f, t, p) Define(Of AuthorizedVendorListItems)(Service.GetAuthorizedVendors(), Function(i) New AuthorizedVendorsReportDefinition(i, p))),
            New ListedReport("Action Date Due", "Lists the events and follow-up activities with their action dates.", False, Function(f, t, p) Define(Of FAEventActionDateListItems)(Service.GetFAEventActionDates(), Function(i) New EventFALogReportDefinition(i, p))),
            New ListedReport("Default Food Package", "Lists the default food packages.", False, Function(f, t, p) DefineData(ReadData(New dsDefaultFoodPackageReportData, Service.GetDefaultFoodPackageReportData()), Function(d) New DefaultFoodPackageReportDefinition(DirectCast(d, dsDefaultFoodPackageReportData), p))),
            New ListedReport("Average Actual Price Comparison", "Compares the vendors' average actual prices by peer group and food instrument type.", False, Function(f, t, p) DefineData(Service.GetAveActualPriceComparisonListItems(), Function(d) New AveActualPriceComparisonReportDefinition(d, p))),
            New ListedReport("Vendor Listing - Numeric by Vendor ID", "Lists the vendors by vendor ID.", False, Function(f, t, p) Define(Of VendorListings)(CStr(Service.GetVendorListings(True)), Function(i) New VendorListingReportDefinition(i, p, True))),
            New ListedReport("Vendor Listing - Alphabetic by Vendor Name", "Lists the vendors by name.", False, Function(f, t, p) Define(Of VendorListings)(CStr(Service.GetVendorListings(False)), Function(i) New VendorListingReportDefinition(i, p, False))),
            New ListedReport("Vendor Training History", "Lists the trainings vendors attended in a date range.", True, Function(f, t, p) Define(Of TrainingHistoryReportListItems)(Service.GetTrainingHistory(New String() {String.Empty}, f, t), Function(i) New TrainingHistoryReportDefinition(i, p))),
            New ListedReport("Vendor Participant Ratio Details", "Lists the participants redeeming at each vendor in a date range.", True, Function(f, t, p) Define(Of VendorParticipantRatios)(Service.GetVendorParticipantRatios("0", f, t, False), Function(i) New VendorParticipantRatioReportDefinition(i, p, True))),
            New ListedReport("Vendor Participant Ratio Summary", "Summarizes the participants redeeming at each vendor in a date range.", True, Function(f, t, p) Define(Of VendorParticipantRatios)(Service.GetVendorParticipantRatios("0", f, t, True), Function(i) New VendorParticipantRatioReportDefinition(i, p, False))),
            New ListedReport("Vendors With No Redemptions In Last 90 Days", "Lists the vendors with no redemptions in a date range.", True, Function(f, t, p) Define(Of VendorNoRedemptionListItems)(Service.GetVendorsWithNoRedemptionsInLast90Days(f, t), Function(i) New VendorsWithNoRedemptionsInLast90DaysReportDefinition(i, p))),
            New ListedReport("Vendors with Pending Price Lists", "Lists the vendors whose price lists are pending in a date range.", True, Function(f, t, p) Define(Of VendorPendingPriceListItems)(Service.GetVendorPendingPriceList(f, t), Function(i) New VendorswithPendingPriceListsReportDefinition(i, p))),
            New ListedReport("Monthly State Registration Listing", "Lists the vendors registered with the state by the month the date range starts in.", True, Function(f, t, p) Define(Of StateRegistrationListItems)(Service.GetStateRegistrationListItems(f.Month, f.Year), Function(i) New MonthlyStateRegListingReportDefinition(i, p))),
            New ListedReport("Monthly State Registration Summary", "Summarizes the vendors registered with the state by the month the date range starts in.", True, Function(f, t, p) Define(Of StateRegistrationListItems)(Service.GetStateRegistrationListItems(f.Month, f.Year), Function(i) New MonthlyStateRegSummaryReportDefinition(i, p))),
            New ListedReport("Vendor By County", "Lists the vendors' redemptions by county in the fiscal year the date range ends in.", True, Function(f, t, p) Define(Of VendorByCountyListItems)(Service.GetVendorsByCountyListItems(String.Empty, String.Empty, CStr(t.AddMonths(3).Year)), Function(i) New VendorByCountyReportDefinition(i, p))),
            New ListedReport("Vendor Ranking by Number of Checks Redeemed", "Ranks the vendors by the checks redeemed in the month the date range starts in.", True, Function(f, t, p) DefineRanking(Service.GetVendorRankingInfo(0, f.Month, f.Year), p, True)),
            New ListedReport("Vendor Ranking by Value of Checks Redeemed", "Ranks the vendors by the value of the checks redeemed in the month the date range starts in.", True, Function(f, t, p) DefineRanking(Service.GetVendorRankingInfo(0, f.Month, f.Year), p, False)),
            New ListedReport("Vendors without Monitoring Visits", "Lists the vendors whose last monitoring visit was in a date range.", Function() New frmGenerateVendorWithoutMonitoringVisit, Function(f, t, p) Define(Of VendorWithoutMonitoringReportListItems)(Service.GetVendorWithoutMonitoringVisitReportListItems(f, t), Function(i) New VendorWithoutMonitoringReportDefinition(i, p))),
            New ListedReport("Civil Money Penalties", "Lists the civil money penalties assessed in a date range.", Function() New frmCivilMoneyPenalties With {.CheckFromDateGreaterThanToday = True, .CheckToDateGreaterThanToday = True}, Function(d, p) If(d.CMPListItems.Count > 0, New CivilMoneyPenaltiesReportDefinition(d.CMPListItems, p), Nothing), Function(d) d.ReportDestination),
            New ListedReport("Vendor Violations", "Lists the vendors' violations and sanctions in a date range by vendor status and criterion.", Function() New frmViolationsAndSanctions With {.CheckFromDateGreaterThanToday = True, .CheckToDateGreaterThanToday = True}, Function(d, p) If(d.VVListItems.Count > 0, New VendorViolationsReportDefinition(d.VVListItems, p), Nothing), Function(d) d.ReportOutputDestination),
            New ListedReport("Corporate Store Listing", "Lists the stores of a corporate parent.", Function() New frmCorporateStoreListing),
            New ListedReport("Routine Monitoring Schedule", "Chooses a percentage of the vendors for routine monitoring.", Function() New frmRoutineMonitoringSchedule),
            New ListedReport("Integrity Profile", "Writes the vendor integrity profile file of a federal fiscal year.", Function() New frmGenerateIntegrityProfile),
            New ListedReport("FIs Redeemed Within $5 of Maximum Allowed", "Lists the food instruments redeemed within five dollars of the maximum allowed in the month the date range starts in.", True, Function(f, t, p) DefineMonth(Service.GetFIRedeemed5DollarMaxReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, f.Month, f.Year), Function(d) New FIRedeemed5DollarMaxReportDefinition(d.GetReportData(), d.GetReportParameters(), d.ReportName))),
            New ListedReport("FIs Redeemed Within 85% of Maximum Allowed", "Lists the food instruments redeemed within 85 percent of the maximum allowed in the month the date range starts in.", True, Function(f, t, p) DefineMonth(Service.GetFIRedeemed85PercentMaxReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, f.Month, f.Year), Function(d) New FIRedeemed85PercentMaxReportDefinition(d.GetReportData(), d.GetReportParameters(), d.ReportName))),
            New ListedReport("Vendor Average More Than Peer Group Average", "Lists the vendors whose average redemption is above their peer group's in the month the date range starts in.", True, Function(f, t, p) DefineMonth(Service.GetVendorAvgMorePeerGroupAvgReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, f.Month, f.Year), Function(d) New VendorAvgMoreGroupAvgReportDefinition(d.GetReportData(), d.GetReportParameters(), d.ReportName))),
            New ListedReport("Vendor Activity Summary", "Summarizes the vendors' redemptions in the month the date range starts in.", True, Function(f, t, p) DefineMonth(Service.GetVendorActivitySummaryReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, f.Month, f.Year), Function(d) New VendorActivitySummaryReportDefinition(d.GetReportData(), d.GetReportParameters(), d.ReportName))),
            New ListedReport("Vendor Error Analysis", "Analyzes the vendors' errors in the month the date range starts in.", True, Function(f, t, p) DefineMonth(Service.GetVendorErrorAnalysisReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, f.Month, f.Year), Function(d) New VendorErrorAnalysisReportDefinition(d.GetReportData(), d.GetReportParameters()))),
            New ListedReport("Small Volume Vendors", "Lists the small volume vendors of the month the date range starts in.", True, Function(f, t, p) DefineMonth(Service.GetSmallVolumeVendorReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, f.Month, f.Year), Function(d) New SmallVolumeVendorsReportDefinition(d.GetReportData(), d.GetReportParameters(), d.ReportName))),
            New ListedReport("Overcharges", "Lists the overcharges of the month the date range starts in.", True, Function(f, t, p) DefineMonth(Service.GetOverchargesReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, f.Month, f.Year), Function(d) New OverchargesReportDefinition(d.GetReportData(), d.GetReportParameters()))),
            New ListedReport("Percentage of Increase in FIs over Previous Month's Redemptions", "Compares the vendors' redemptions in the month the date range starts in with the months before.", True, Function(f, t, p) DefineMonth(Service.GetPercentageOfIncreaseInFIOverPrevMonthRedReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, f.Month, f.Year), Function(d) New PercentageOfIncreaseInFIOverPrevMonthRedReportDefinition(d.GetReportData(), d.GetReportParameters()))),
            New ListedReport("Random Food Instrument Type Sample", "Samples the food instruments redeemed in the month the date range starts in.", True, Function(f, t, p) DefineMonth(Service.RandomFITypeSampleReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, f.Month, f.Year), Function(d) New RandomFITypeSampleReportDefinition(d.GetReportData(), d.GetReportParameters(), d.ReportName))),
            New ListedReport("Low Variance Vendor Summary", "Summarizes the low variance vendors of the month the date range starts in.", True, Function(f, t, p) DefineMonth(Service.GetLowVarianceVendorSummaryReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, f.Month, f.Year), Function(d) New LowVarVndrSumReportDefinition(d.GetReportData(), d.GetReportParameters()))),
            New ListedReport("Food Distribution Items - Average and Maximum Prices", "Lists the food distribution items' average and maximum prices by peer group.", False, Function(f, t, p) DefineMonth(Service.GetFoodDistributionItemsPricesReportData(), Function(d) New FoodDistItemsAvgMaxPricesReportDefinition(d.GetReportData(), d.GetReportParameters(), d.ReportName))),
            New ListedReport("Large Number of FIs Redeemed Outside Area", "Lists the vendors redeeming a large number of food instruments from outside their area in a date range.", True, Function(f, t, p) DefineMonth(Service.GetLargeNumberFIRedeemedOutsideAreaReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, f.ToString("MM/dd/yyyy"), t.ToString("MM/dd/yyyy")), Function(d) New LargeNumberFIRedeemedOutsideAreaReportDefinition(d.GetReportData(), d.GetReportParameters()))),
            New ListedReport("High Cost Food Instruments", "Lists the high cost food instruments of the month the date range starts in.", True, Function(f, t, p) DefineMonth(Service.GetHighCostFoodInstrumentsReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, f.Month, f.Year), Function(d) New HighCostFoodInstrumentsReportDefinition(d.GetReportData(), d.GetReportParameters()))),
            New ListedReport("Vendors With No Activity", "Lists the vendors with no food instrument paid in a date range.", True, Function(f, t, p) DefineMonth(Service.VendorsWithNoActivityReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, f, t, System.Threading.Thread.CurrentPrincipal.Identity.Name), Function(d) New VendorsWithNoActivityReportDefinition(d.GetReportData(), d.GetReportParameters(), d.ReportName))),
            New ListedReport("Peer Group Price Override", "Lists the peer group prices overridden in a date range.", Function() New frmPeerGroupPriceOverride(Nothing, "Generate Peer Group Price Override Report"), Function(d) ExportPriceOverrides(DialogDate(d, "uccFrom"), DialogDate(d, "uccTo"))),
            New ListedReport("Establish Vendor Peer Groups", "Compares the vendors' average cost of a food instrument type with their peer group's in a month.", Function() New frmGenerateEstablishVendorPeerGroups, Function(g, p) DefineMonth(Service.GetEstablishVendorPeerGroupsReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, g.FIType, g.Month, g.Year), Function(d) New EstablishVendorPeerGroupsReportDefinition(d.GetReportData(), d.GetReportParameters(), d.ReportName)), Function(g) g.ReportDestination),
            New ListedReport("High Cost Vendor Summary by Vendor", "Lists by vendor the vendors whose average cost of a food instrument type is above their peer group's in the month the date range starts in.", True, Function(f, t, p) DefineMonth(Service.GetHighCostVendorSummaryByVendorReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, f.Month, f.Year), Function(d) New HighCostVendorSummaryByVendorReportDefinition(d.GetReportData(), d.GetReportParameters(), d.ReportName))),
            New ListedReport("High Cost Vendor Summary by Food Instrument Type", "Lists by food instrument type the vendors whose average cost of the type is above their peer group's in the month the date range starts in.", True, Function(f, t, p) DefineMonth(Service.GetHighCostVendorSummaryByFITypeReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, f.Month, f.Year), Function(d) New HighCostVendorSummaryByFITypeReportDefinition(d.GetReportData(), d.GetReportParameters(), d.ReportName))),
            New ListedReport("Pre-Payment Edit Cost Savings", "Lists the food instruments rejected by the pre-payment edit in the month the date range starts in, with their amounts presented, paid and allowed.", True, Function(f, t, p) DefineMonth(Service.GetPrepaymentEditCostSavingReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, f.Month, f.Year), Function(d) New PrePaymentEditCostSavingsReportDefinition(d.GetReportData(), d.GetReportParameters())))}

        ''' <summary>
        ''' The caller supplies the icon. It is assigned after InitializeComponent, so it is the one
        ''' the form shows.
        ''' </summary>
        Public Sub New(ByVal formIcon As Icon)
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            Me.Icon = formIcon
        End Sub

#Region "Event Handlers"

        ''' <summary>
        ''' Sets the caption and the help path, then fills the list: the three VendorReportEnum rows
        ''' first, then one row for each ListedReports entry in array order. An exception goes to
        ''' HandleException and can leave the list partly filled.
        ''' </summary>
        Private Sub frmVendorReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Try
                Me.Text = DialogTitle
                ' The help path is the application's base directory joined with the relative path
                ' HelpIntegration gives for this executable.
                HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.VendorList)

                ' The rows are added in the order of VendorReportEnum; the row's Tag holds its report.
                AddItemToList(VendorReportEnum.TerminatedVendors, "Terminated Vendors", "Lists the vendors whose contracts were terminated.")
                AddItemToList(VendorReportEnum.VendorComplaints, "Vendor Complaints", "Lists the complaints against vendors received in a date range.")
                AddItemToList(VendorReportEnum.VendorMonitoring, "Vendor Monitoring", "Lists the monitoring visits of vendors in a date range.")
                ' Each ListedReport object itself becomes its row's Tag, which is how
                ' GenerateSelectedReport tells these rows from the enum rows.
                For Each report As ListedReport In ListedReports
                    AddItemToList(report, report.Name, report.Description)
                Next
            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try
        End Sub

        ''' <summary>
        ''' Double-click and Generate share one path, so both act only on the first selected row.
        ''' </summary>
        Private Sub lstReportSelection_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstReportSelection.DoubleClick
            GenerateSelectedReport()
        End Sub

        Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
            GenerateSelectedReport()
        End Sub

        Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
            Me.Close()
        End Sub

#End Region

#Region "Private methods"

        ''' <summary>
        ''' Tag is typed Object so it can hold either a boxed VendorReportEnum value or a
        ''' ListedReport.
        ''' </summary>
        Private Sub AddItemToList(ByVal report As Object, ByVal reportName As String, ByVal description As String)
            Dim theItem As ListViewItem = lstReportSelection.Items.Add(reportName)
            theItem.SubItems.Add(description)
            theItem.Tag = report
        End Sub

        ''' <summary>
        ''' Dispatches the first selected row on the type of its Tag. With no selection it returns
        ''' before the wait cursor is set, so the cursor is never left changed.
        ''' </summary>
        Private Sub GenerateSelectedReport()
            If lstReportSelection.SelectedItems.Count = 0 Then Exit Sub

            ' Set before any dialog opens, and reset in Finally however generation ends.
            Me.Cursor = Cursors.WaitCursor
            Try
                Dim selectedItem As ListViewItem = lstReportSelection.SelectedItems.Item(0)

                ' Checked first because CType to VendorReportEnum would throw for a ListedReport
                ' Tag. Exit Sub still runs the Finally block, so the cursor is restored.
                If TypeOf selectedItem.Tag Is ListedReport Then
                    GenerateListedReport(DirectCast(selectedItem.Tag, ListedReport), selectedItem.Text)
                    Exit Sub
                End If

                ' Any enum value other than TerminatedVendors goes to GenerateDateRangeReport,
                ' whose own Select handles VendorComplaints and VendorMonitoring.
                Select Case CType(selectedItem.Tag, VendorReportEnum)
                    Case VendorReportEnum.TerminatedVendors
                        GenerateTerminatedVendorsReport(selectedItem.Text)
                    Case Else
                        GenerateDateRangeReport(CType(selectedItem.Tag, VendorReportEnum), selectedItem.Text)
                End Select
            Catch ex As Exception
                ' Errors from the dialogs, the service calls, the exports or SendReport all end
                ' here, titled with the form caption.
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' The report's only parameter is its name.
        ''' </summary>
        Private Function ReportParameters(ByVal reportName As String) As IReportParameter()
            ' Builds a one-element array holding parReportName; for example, the row "Overcharges"
            ' gives "Overcharges Report". The definitions built through DefineMonth in
            ' ListedReports take their parameters from the service data instead.
            Return New IReportParameter() {New ReportParameter("parReportName", reportName & " Report")}
        End Function

        ''' <summary>
        ''' Asks only for a destination, then fetches the terminated vendors with no criteria and
        ''' sends them in portrait, unlike the date range reports.
        ''' </summary>
        Private Sub GenerateTerminatedVendorsReport(ByVal reportName As String)
            Dim theFrm As New frmReportDialogWithDestination
            Dim translator As New Translator
            Try
                theFrm.Text = "Generate " & reportName & " Report"
                ' Hides the notice type control, since only the destination is read from this
                ' dialog.
                theFrm.CtlNoticeType.Visible = False

                ' Cancelling skips the service call, and Finally still disposes the form.
                If theFrm.ShowDialog() = DialogResult.OK Then
                    Dim items As New TerminatedVendors
                    ' The service answers XML, which the Translator reads into the empty
                    ' collection.
                    translator.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.GetTerminatedVendors(), items)

                    ' An empty answer shows the no-data message instead of sending an empty
                    ' report.
                    If items.Count > 0 Then
                        ReportManager.SendReport(New TerminatedVendorsReportDefinition(items, ReportParameters(reportName)), theFrm.ReportDestination, WIC.Shared.Settings.PrinterType.Report, PaperOrientation.Portrait)
                    Else
                        ShowNoData()
                    End If
                End If
            Finally
                theFrm.Dispose()
            End Try
        End Sub

        ''' <summary>
        ''' Reports over a From/To date range.
        ''' </summary>
        Private Sub GenerateDateRangeReport(ByVal report As VendorReportEnum, ByVal reportName As String)
            ' Handles VendorComplaints and VendorMonitoring. Both are fetched by the dialog's
            ' start and end dates and sent in landscape.
            Dim theFrm As New frmReportDialogWithDateRange
            Dim translator As New Translator
            Try
                theFrm.Text = "Generate " & reportName & " Report"
                theFrm.CtlNoticeType.Visible = False
                ' Hides the clinic choice, since only the dates and the destination are read from
                ' this dialog.
                theFrm.ShowAvailableClinics = False

                If theFrm.ShowDialog() = DialogResult.OK Then
                    ' Stays Nothing when the answer has no rows or when the enum value matches
                    ' neither Case; either way the no-data message follows.
                    Dim definition As IReportDefinition = Nothing

                    Select Case report
                        Case VendorReportEnum.VendorComplaints
                            Dim items As New VendorComplaintReportListItems
                            translator.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.GetVendorComplaintReportListItems(theFrm.StartDate, theFrm.EndDate), items)
                            If items.Count > 0 Then definition = New VendorComplaintReportDefinition(items, ReportParameters(reportName))
                        Case VendorReportEnum.VendorMonitoring
                            Dim items As New VendorMonitoringReportListItems
                            translator.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.GetVendorMonitoringReportListItems(theFrm.StartDate, theFrm.EndDate), items)
                            If items.Count > 0 Then definition = New VendorMonitoringReportDefinition(items, ReportParameters(reportName))
                    End Select

                    If definition Is Nothing Then
                        ShowNoData()
                    Else
                        ReportManager.SendReport(definition, theFrm.ReportDestination, WIC.Shared.Settings.PrinterType.Report, PaperOrientation.Landscape)
                    End If
                End If
            Finally
                theFrm.Dispose()
            End Try
        End Sub

        ''' <summary>
        ''' A listed report: its dialog (date range or destination), then its definition, sent as the four send theirs.
        ''' </summary>
        Private Sub GenerateListedReport(ByVal report As ListedReport, ByVal reportName As String)
            ' For a report with its own dialog, after OK it tries FromDialog first, then Export,
            ' then Define with the dialog's CtlDateRange and CtlReportDestination. A report with
            ' none of these only shows its dialog.
            If report.Dialog IsNot Nothing Then
                ' Held as Object so that the members of the different dialog types, such as
                ' ShowDialog, CtlDateRange and Dispose, are reached by late binding.
                Dim dialog As Object = report.Dialog()
                Try
                    ' ShowDialog is called only here. The ElseIf branches read DialogResult, which
                    ' still holds the result of this call, so the dialog is not shown twice.
                    If dialog.ShowDialog() = DialogResult.OK AndAlso report.FromDialog IsNot Nothing Then
                        Dim definition As IReportDefinition = report.FromDialog(dialog, ReportParameters(reportName))
                        If definition Is Nothing Then
                            ShowNoData()
                        Else
                            ' The destination comes from the report's DestinationOf, which reads
                            ' whichever property that dialog exposes, either ReportDestination or
                            ' ReportOutputDestination.
                            ReportManager.SendReport(definition, report.DestinationOf(dialog), WIC.Shared.Settings.PrinterType.Report, PaperOrientation.Landscape)
                        End If
                    ElseIf dialog.DialogResult = DialogResult.OK AndAlso report.Export IsNot Nothing Then
                        ' The export writes its own workbook; only a False result needs handling
                        ' here.
                        If Not report.Export(dialog) Then ShowNoData()
                    ElseIf dialog.DialogResult = DialogResult.OK AndAlso report.Define IsNot Nothing Then
                        ' Reached by dialog reports built with a define, such as Violation
                        ' Summary, and by any dialog that returns OK with a define but no
                        ' FromDialog or Export.
                        Dim definition As IReportDefinition = report.Define(dialog.CtlDateRange.StartDate, dialog.CtlDateRange.EndDate, ReportParameters(reportName))
                        If definition Is Nothing Then
                            ShowNoData()
                        Else
                            ReportManager.SendReport(definition, dialog.CtlReportDestination.OutputDestination, WIC.Shared.Settings.PrinterType.Report, PaperOrientation.Landscape)
                        End If
                    End If
                Finally
                    ' Disposed even when a service call or an export throws; the exception then
                    ' reaches GenerateSelectedReport.
                    dialog.Dispose()
                End Try
                ' Keeps the dialog path from also opening the generic dialog below.
                Exit Sub
            End If

            ' Declared as the base dialog type. The date range dialog derives from it, which is
            ' what the DirectCast below relies on.
            Dim theFrm As frmReportDialogWithDestination
            If report.AsksDateRange Then
                ' ShowAvailableClinics belongs only to the date range dialog, so it is set in the
                ' initializer before the form is held as the base type.
                theFrm = New frmReportDialogWithDateRange With {.ShowAvailableClinics = False}
            Else
                theFrm = New frmReportDialogWithDestination
            End If
            Try
                theFrm.Text = "Generate " & reportName & " Report"
                theFrm.CtlNoticeType.Visible = False

                If theFrm.ShowDialog() = DialogResult.OK Then
                    Dim definition As IReportDefinition
                    If report.AsksDateRange Then
                        ' The cast holds because the form was created as
                        ' frmReportDialogWithDateRange whenever AsksDateRange is True.
                        Dim dates As frmReportDialogWithDateRange = DirectCast(theFrm, frmReportDialogWithDateRange)
                        definition = report.Define(dates.StartDate, dates.EndDate, ReportParameters(reportName))
                    Else
                        ' Reports without dates get Date.MinValue for both dates; their Define
                        ' lambdas in ListedReports ignore them.
                        definition = report.Define(Date.MinValue, Date.MinValue, ReportParameters(reportName))
                    End If

                    If definition Is Nothing Then
                        ShowNoData()
                    Else
                        ' Date range reports are sent landscape and destination-only reports
                        ' portrait.
                        ReportManager.SendReport(definition, theFrm.ReportDestination, WIC.Shared.Settings.PrinterType.Report, If(report.AsksDateRange, PaperOrientation.Landscape, PaperOrientation.Portrait))
                    End If
                End If
            Finally
                theFrm.Dispose()
            End Try
        End Sub

        ''' <summary>The definition of the list items the service answered, Nothing where it answered none.</summary>
        Private Shared Function Define(Of T As {DRALENIA.BPDS.BusinessObjectCollection, New})(ByVal xml As String, ByVal make As Func(Of T, IReportDefinition)) As IReportDefinition
            ' The New constraint lets the helper create the empty collection of the wanted type
            ' for the Translator to fill.
            Dim items As DRALENIA.BPDS.BusinessObjectCollection = New T
            Dim translator As New Translator
            translator.fromXML(xml, items)
            ' make runs only when at least one item was read. An answer with no items gives
            ' Nothing, which the caller shows as the no-data message.
            Return If(items.Count > 0, make(DirectCast(items, T)), Nothing)
        End Function

        ''' <summary>The definition of the vendor ranking the service answered, Nothing where it ranks none.</summary>
        Private Shared Function DefineRanking(ByVal xml As String, ByVal parameters() As IReportParameter, ByVal isByNumber As Boolean) As IReportDefinition
            ' The ranking list sits inside a VendorRankingInfo, so the XML is read into that
            ' object and its list is taken out.
            Dim info As Object = New VendorRankingInfo
            Dim translator As New Translator
            translator.fromXML(xml, info)
            Dim items As VendorRankingListItems = CType(info, VendorRankingInfo).VendorRankingListItems
            ' A missing list is treated like an empty one, so both give the no-data message
            ' instead of an exception.
            If items Is Nothing OrElse items.Count = 0 Then Return Nothing
            ' isByNumber is True for the ranking by number of checks and False for the ranking by
            ' their value, matching the two ListedReports entries.
            Return New VendorRankingReportDefinition(items, parameters, isByNumber)
        End Function

        ''' <summary>The definition of the data set the service answered, Nothing where none of its tables has a row.</summary>
        Private Shared Function DefineData(ByVal data As DataSet, ByVal make As Func(Of DataSet, IReportDefinition)) As IReportDefinition
            ' Returns at the first table that has a row. A set of two tables with rows only in the
            ' second still yields a definition, while a set with no tables yields Nothing.
            For Each table As DataTable In data.Tables
                If table.Rows.Count > 0 Then Return make(data)
            Next
            Return Nothing
        End Function

        ''' <summary>The definition of a month report's data the service answered (its report class's rows, parameters and
        ''' report file), Nothing where none of its tables has a row.</summary>
        Private Shared Function DefineMonth(ByVal xml As String, ByVal make As Func(Of WIC.Reporting.ReportData, IReportDefinition)) As IReportDefinition
            ' Reads the XML into a ReportData, then lets the tables from its GetReportData decide
            ' emptiness through DefineData.
            Dim data As Object = New WIC.Reporting.ReportData
            Call New Translator().fromXML(xml, data)
            ' The lambda ignores the data set DefineData passes and gives make the ReportData
            ' itself, so make can also read the parameters and the report name.
            Return DefineData(CType(data, WIC.Reporting.ReportData).GetReportData(), Function(d) make(CType(data, WIC.Reporting.ReportData)))
        End Function

        ''' <summary>The peer group prices overridden in the dates (the vendor agent's data call) to a workbook with the captions
        ''' and column formats of 064 frmPeerGroupPriceOverride; False where none were overridden.</summary>
        Public Shared Function ExportPriceOverrides(ByVal startDate As Date, ByVal endDate As Date) As Boolean
            ' Reads the overrides for the dialog's dates from the vendor agent. A null answer, no
            ' table or an empty first table returns False, which GenerateListedReport shows as no
            ' data.
            Dim data As DataSet = WIC.ServiceAgents.Instance.VendorServicesAgent.VendorReportPeerGroupPriceOverride(Nothing, startDate, endDate, False)
            If data Is Nothing OrElse data.Tables.Count = 0 OrElse data.Tables(0).Rows.Count = 0 Then Return False
            ' Writes the data set to a landscape workbook using frmPeerGroupPriceOverride's header
            ' and column formats, the shared report heading, the current user's name, and the date
            ' range as MM/dd/yyyy text.
            Call New WIC.Windows.Reporting.ExportToExcel().SaveAsExcel(data, "Peer Group Price Override Report", "", Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape,
                frmPeerGroupPriceOverride.LoadVendorPeerGroupOverRidePriceReportHeader(), WIC.LocalCache.BusinessRules.GetReportHeading(), System.Threading.Thread.CurrentPrincipal.Identity.Name,
                frmPeerGroupPriceOverride.LoadVendorPeerGroupOverRidePriceColumnFormat(), startDate.ToString("MM/dd/yyyy") & " -" & endDate.ToString("MM/dd/yyyy"))
            Return True
        End Function

        ''' <summary>The date of a dialog's date field (a field of the dialog's own, by its name).</summary>
        Private Shared Function DialogDate(ByVal dialog As Object, ByVal fieldName As String) As Date
            ' Searches the dialog's controls recursively by name and takes the first match. A name
            ' with no match throws here, and the exception reaches GenerateSelectedReport.
            Dim field As Object = CType(dialog, Form).Controls.Find(fieldName, True)(0)
            ' The control is held as Object, so Value is read by late binding and CDate converts
            ' it.
            Return CDate(field.Value)
        End Function

        ''' <summary>
        ''' Fills the given typed data set from the XML and returns it, so a ListedReports entry can
        ''' build it inline.
        ''' </summary>
        Private Shared Function ReadData(ByVal data As DataSet, ByVal xml As String) As DataSet
            data.ReadXml(New IO.StringReader(xml))
            Return data
        End Function

        ''' <summary>
        ''' Shared by every path that finds no rows, and titled with the form caption.
        ''' </summary>
        Private Sub ShowNoData()
            ' "No records were found that match the search criteria."
            MsgBox(ResourceManager.GetString(10013), MsgBoxStyle.Exclamation, Me.Text)
        End Sub

#End Region

    End Class

End Namespace
