' Offers the Financial Management reports as a list and, on a double-click, picks a generator by
' the item's text. Each generator shows its own dialog and does nothing unless that dialog returns
' OK. The workbook reports pass the dialog's choices straight to an Excel builder. The others call
' the financial service, turn its XML into a ReportData with ToReportData, and hand it to
' ReportManager with a definition, the chosen destination, the report printer type and landscape
' paper. Each generator sets the wait cursor, and the double-click handler's Finally sets it back,
' also after an error.
Imports WIC.Common
Imports WIC.FinancialManagement
Imports WIC.LocalCache
Imports WIC.Reporting
Imports WIC.Windows.Reporting

''' <summary>
''' The Financial Management report list. Double-clicking a report opens its dialog; on OK the
''' report is produced: the FNS-798 statement, fund budget and rebate projection as Excel workbooks,
''' the others from the financial service's report data to the chosen destination (the supplier
''' rebate report also to Excel).
''' </summary>
Public Class frmGenerateReports

#Region " Constants "
    Private Const WindowTitle As String = "Generate Reports"

    ''' <summary>
    ''' Each item text is shown in the list and also matched in lstReportSelection_DoubleClick, so
    ''' changing a constant changes both. Several of these texts are also passed to the dialogs.
    ''' </summary>
    Private Const FNS798StatementItemText As String = "FNS-798 Statement"
    Private Const FNS798StatementSubItemText As String = "The monthly financial management and participation statement workbook."
    Private Const FundBudgetItemText As String = "Fund Budget"
    Private Const FundBudgetSubItemText As String = "The budget workbook of a fund for an accounting period."
    Private Const RebateProjectionItemText As String = "Rebate Projection"
    Private Const RebateProjectionSubItemText As String = "A workbook of the rebates projected for a redemption month."
    Private Const SupplierRebateItemText As String = "Supplier Rebate Report"
    Private Const SupplierRebateSubItemText As String = "The rebates due from a supplier for a month."
    Private Const FoodObligationsItemText As String = "Food Obligations and Expenditures Report"
    Private Const FoodObligationsSubItemText As String = "Food obligations and expenditures for a month by state, agency or clinic."
    Private Const FundManagementSummaryItemText As String = "Fund Management Summary Report"
    Private Const FundManagementSummarySubItemText As String = "A summary of a natural account's funds for a federal fiscal year."
    Private Const ObligationValueItemText As String = "Obligation Value for Outstanding FIs Issued"
    Private Const ObligationValueSubItemText As String = "The obligation value of food instruments issued and not yet redeemed."
    Private Const FIRejectedItemText As String = "Food Instruments Rejected for Payment Report"
    Private Const FIRejectedSubItemText As String = "The food instruments rejected for payment in a month."
    Private Const CloseoutSummaryItemText As String = "WIC Close-Out Summary Report"
    Private Const CloseoutSummarySubItemText As String = "The close-out summary of a month."

    ''' <summary>
    ''' The report file handed to the rejected-instruments definition. None of the other definitions
    ''' is given a file name here.
    ''' </summary>
    Private Const FIRejectedReportFile As String = "FIRejectedForPayment.rpt"
#End Region

#Region " Member Variables "
    ''' <summary>
    ''' Created on load and used only for the window icon.
    ''' </summary>
    Private mResourceManager As ResourceManager
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " Private Methods "
    Private Sub AddItemToList(ByVal reportName As String, ByVal reportDesc As String)
        Dim item As ListViewItem

        ' Every item uses image index 0 of the list's image list. The description goes into the
        ' second column as a subitem.
        item = lstReportSelection.Items.Add(reportName, 0)
        item.SubItems.Add(reportDesc)
    End Sub

    Private Sub AddItemsToReportList()
        ' This order is the order shown in the list. The dispatch matches by text, so it does not
        ' depend on the order.
        AddItemToList(FNS798StatementItemText, FNS798StatementSubItemText)
        AddItemToList(FundBudgetItemText, FundBudgetSubItemText)
        AddItemToList(RebateProjectionItemText, RebateProjectionSubItemText)
        AddItemToList(SupplierRebateItemText, SupplierRebateSubItemText)
        AddItemToList(FoodObligationsItemText, FoodObligationsSubItemText)
        AddItemToList(FundManagementSummaryItemText, FundManagementSummarySubItemText)
        AddItemToList(ObligationValueItemText, ObligationValueSubItemText)
        AddItemToList(FIRejectedItemText, FIRejectedSubItemText)
        AddItemToList(CloseoutSummaryItemText, CloseoutSummarySubItemText)
    End Sub

    ''' <summary>
    ''' The report dialogs show months as "MM/yyyy"; the financial service takes "yyyyMM".
    ''' For example "03/2024" gives "202403".
    ''' </summary>
    Public Shared Function ToYearMonth(ByVal monthYear As String) As String
        ' Needs at least seven characters: the month at positions 0 and 1 and the year at 3 to 6,
        ' with position 2 ignored, so "11/2023" gives "202311". A shorter string makes Substring
        ' throw ArgumentOutOfRangeException, which the double-click handler reports.
        Return monthYear.Substring(3, 4) & monthYear.Substring(0, 2)
    End Function

    ''' <summary>
    ''' Turns the XML report data the financial service returns into a ReportData.
    ''' </summary>
    Private Shared Function ToReportData(ByVal reportDataXml As String) As ReportData
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim data As New ReportData

        ' fromXML fills the new ReportData in place, and that same object is returned.
        translator.fromXML(reportDataXml, CType(data, Object))
        Return data
    End Function

    Private Sub GenerateFNS798Statement()
        Dim dialog As New frmGenerateFNS798Statement(FNS798StatementItemText)
        Dim statement As FNS798Statement

        If dialog.ShowDialog() = DialogResult.OK Then
            ' Set only after OK, so a cancelled dialog leaves the cursor alone. The double-click
            ' handler restores it either way.
            Me.Cursor = Cursors.WaitCursor
            statement = New FNS798Statement
            With statement
                ' The year and the through period are converted to strings for the statement
                ' builder.
                .FiscalYear = CStr(dialog.FiscalYear)
                .AccountingPeriod = CStr(dialog.ThroughAccoutingPeriod)
                .CertifyingOfficer = dialog.CertifyingOfficer
                .Telephone = dialog.Telephone
                ' Both service instances are assigned before CreateSpreadSheet, which is called
                ' last, so the builder holds them when it runs.
                .FinancialsWebServiceInstance = WIC.ServiceAgents.ServiceInstance.FinancialServices()
                .SystemWebServiceInstance = WIC.ServiceAgents.ServiceInstance.SystemServices()
                .CreateSpreadSheet()
            End With
        End If
    End Sub

    Private Sub GenerateFundBudget()
        Dim dialog As New frmGenerateFundBudget
        Dim budget As FundBudget

        If dialog.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            budget = New FundBudget
            budget.AccountingPeriod = dialog.AccountingPeriod
            ' The fund id is passed as text, together with its name for the workbook.
            budget.Fund = CStr(dialog.FundID)
            budget.FundName = dialog.FundName
            budget.CreateSpreadSheet()
        End If
    End Sub

    Private Sub GenerateRebateProjection()
        Dim dialog As New frmGenerateRebateProjection
        Dim projection As ExcelRebateProjection

        If dialog.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            projection = New ExcelRebateProjection
            ' All choices go straight to the builder. Nothing is fetched from the service in this
            ' method.
            projection.CreateSpreadSheet(dialog.RedemptionMonth, dialog.BaseFoodCategoryId, dialog.SupplierId, dialog.BaseFoodCategoryDesc)
        End If
    End Sub

    ''' <summary>
    ''' The check and EBT choices are offered only where the state issues EBT benefits.
    ''' </summary>
    Private Sub GenerateSupplierRebateReport()
        Dim dialog As New frmGenerateSupplierRebateReport(BusinessRules.DeliverySystemTypeEBT)
        Dim data As ReportData
        Dim yearMonth As String
        Dim workbook As ExcelSupplierRebate

        If dialog.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            ' Converted once and reused for both the service call and the workbook, so "07/2024"
            ' reaches each as "202407".
            yearMonth = ToYearMonth(dialog.MonthOf)
            ' The service is called before the destination is checked, so Excel output and report
            ' output are built from the same data.
            data = ToReportData(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetSupplierRebateReportData( _
                                    InvokedFromTypeEnum.UserInterface, yearMonth, dialog.SupplierID, BusinessRules.GetReportHeading, dialog.IncludeChecks, dialog.IncludeEbt))
            ' The Excel choice goes to a workbook builder instead of ReportManager. Any other
            ' destination is sent as a landscape report.
            If dialog.ReportDestination = OutputDestination.Excel Then
                workbook = New ExcelSupplierRebate
                workbook.ReportData = data
                workbook.CreateSpreadSheet(yearMonth, dialog.SupplierID)
            Else
                ReportManager.SendReport(New SupplierRebateReportDefinition(data.GetReportData, data.GetReportParameters), dialog.ReportDestination, WIC.Shared.Settings.PrinterType.Report, PaperOrientation.Landscape)
            End If
        End If
    End Sub

    Private Sub GenerateFoodObligationsReport()
        Dim dialog As New frmGenerateFoodObliExpenditureReport(FoodObligationsItemText)
        Dim data As ReportData

        If dialog.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            ' ReportBy, agency and clinic go to the service together with the converted month.
            data = ToReportData(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetFoodObligationExpenditureReportData( _
                                    InvokedFromTypeEnum.UserInterface, ToYearMonth(dialog.ReportMonthYear), dialog.ReportBy, dialog.AgencyId, dialog.ClinicId, BusinessRules.GetReportHeading))
            ' Unlike the supplier rebate definition, this one also gets the report name carried in
            ' the returned data.
            ReportManager.SendReport(New FoodObligationsExpendituresReportDefinition(data.GetReportData, data.GetReportParameters, data.ReportName), dialog.ReportDestination, WIC.Shared.Settings.PrinterType.Report, PaperOrientation.Landscape)
        End If
    End Sub

    Private Sub GenerateFundManagementSummaryReport()
        Dim dialog As New frmGenerateFundManagementSummaryReport(FundManagementSummaryItemText)
        Dim data As ReportData

        If dialog.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            ' The fiscal year goes to the service as the dialog returns it, with no month
            ' conversion. The account's name travels with its code.
            data = ToReportData(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetFundManagementSummaryReportData( _
                                    InvokedFromTypeEnum.UserInterface, dialog.SelectedFiscalYear, dialog.SelectedNaturalAccountCode, dialog.SelectedNaturalAccountName, BusinessRules.GetReportHeading))
            ReportManager.SendReport(New FundManagementSummaryReporDefinition(data.GetReportData, data.GetReportParameters), dialog.ReportDestination, WIC.Shared.Settings.PrinterType.Report, PaperOrientation.Landscape)
        End If
    End Sub

    Private Sub GenerateObligationValueReport()
        Dim dialog As New frmGenerateObliValueForOSFIsIssuedReport(ObligationValueItemText)
        Dim data As ReportData

        If dialog.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            ' Takes a fiscal year converted with CStr rather than a month. The definition again
            ' receives the data's report name.
            data = ToReportData(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetObligationValueForOutstandingFIsIssued( _
                                    InvokedFromTypeEnum.UserInterface, CStr(dialog.FiscalYear), dialog.ReportBy, dialog.AgencyId, dialog.ClinicId, BusinessRules.GetReportHeading))
            ReportManager.SendReport(New ObligValOutstandingFIsIssuedReportDefinition(data.GetReportData, data.GetReportParameters, data.ReportName), dialog.ReportDestination, WIC.Shared.Settings.PrinterType.Report, PaperOrientation.Landscape)
        End If
    End Sub

    Private Sub GenerateFIRejectedReport()
        Dim dialog As New frmGenerateFoodInstrumentsRejected
        Dim data As ReportData

        ' This dialog is built without a title argument, so its caption is set before it is shown.
        dialog.Text = FIRejectedItemText
        If dialog.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            data = ToReportData(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetFIRejectedForPaymentReportData( _
                                    InvokedFromTypeEnum.UserInterface, ToYearMonth(dialog.MonthOf), BusinessRules.GetReportHeading))
            ' The definition is given the report file named in the constants.
            ReportManager.SendReport(New FIRejectedForPaymentReportDefinition(data.GetReportData, data.GetReportParameters, FIRejectedReportFile), dialog.ReportDestination, WIC.Shared.Settings.PrinterType.Report, PaperOrientation.Landscape)
        End If
    End Sub

    Private Sub GenerateCloseoutSummaryReport()
        Dim dialog As New frmReportDialogWithMonth(CloseoutSummaryItemText)
        Dim data As ReportData

        If dialog.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            ' Only a month and the report heading are sent. The month passes through ToYearMonth
            ' like the other month-based reports.
            data = ToReportData(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetWICCloseoutSummaryReportData( _
                                    InvokedFromTypeEnum.UserInterface, ToYearMonth(dialog.SelectedMonthYear), BusinessRules.GetReportHeading))
            ReportManager.SendReport(New WICCloseOutSummaryReportDefinition(data.GetReportData, data.GetReportParameters), dialog.ReportDestination, WIC.Shared.Settings.PrinterType.Report, PaperOrientation.Landscape)
        End If
    End Sub
#End Region

#Region " Event Handlers "
    Private Sub frmGenerateReports_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' Set outside the Try, so a failure here is not handed to HandleException.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.FinancialManagement, HelpIntegration.MainExecutableModeEnum.Normal)

        Try
            mResourceManager = New ResourceManager
            Me.Icon = mResourceManager.GetIcon(4126D)
            Me.Text = WindowTitle
            AddItemsToReportList()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Items are told apart by their text.
    ''' </summary>
    Private Sub lstReportSelection_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstReportSelection.DoubleClick
        Try
            ' With nothing selected, the double-click does nothing.
            If lstReportSelection.SelectedItems.Count = 0 Then Exit Sub

            ' Text that matches no case falls through and nothing happens.
            Select Case lstReportSelection.SelectedItems(0).Text
                Case FNS798StatementItemText
                    GenerateFNS798Statement()
                Case FundBudgetItemText
                    GenerateFundBudget()
                Case RebateProjectionItemText
                    GenerateRebateProjection()
                Case SupplierRebateItemText
                    GenerateSupplierRebateReport()
                Case FoodObligationsItemText
                    GenerateFoodObligationsReport()
                Case FundManagementSummaryItemText
                    GenerateFundManagementSummaryReport()
                Case ObligationValueItemText
                    GenerateObligationValueReport()
                Case FIRejectedItemText
                    GenerateFIRejectedReport()
                Case CloseoutSummaryItemText
                    GenerateCloseoutSummaryReport()
            End Select
        Catch ex As Exception
            ' Errors from a dialog, the service or a builder all land here, and the Finally resets
            ' the cursor the generator set.
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Disposing the form also closes it.
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region

End Class
