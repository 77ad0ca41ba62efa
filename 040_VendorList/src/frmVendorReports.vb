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
            TerminatedVendors = 0
            VendorComplaints
            VendorMonitoring
            ViolationSummary
        End Enum

        Private Const DialogTitle As String = "Vendor Reports"

        Public Sub New(ByVal formIcon As Icon)
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            Me.Icon = formIcon
        End Sub

#Region "Event Handlers"

        Private Sub frmVendorReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Try
                Me.Text = DialogTitle
                HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.VendorList)

                ' The rows are added in the order of VendorReportEnum; the row's Tag holds its report.
                AddItemToList(VendorReportEnum.TerminatedVendors, "Terminated Vendors", "Lists the vendors whose contracts were terminated.")
                AddItemToList(VendorReportEnum.VendorComplaints, "Vendor Complaints", "Lists the complaints against vendors received in a date range.")
                AddItemToList(VendorReportEnum.VendorMonitoring, "Vendor Monitoring", "Lists the monitoring visits of vendors in a date range.")
                AddItemToList(VendorReportEnum.ViolationSummary, "Violation Summary", "Summarizes the vendor violations found in a date range.")
            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try
        End Sub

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

        Private Sub AddItemToList(ByVal report As VendorReportEnum, ByVal reportName As String, ByVal description As String)
            Dim theItem As ListViewItem = lstReportSelection.Items.Add(reportName)
            theItem.SubItems.Add(description)
            theItem.Tag = report
        End Sub

        Private Sub GenerateSelectedReport()
            If lstReportSelection.SelectedItems.Count = 0 Then Exit Sub

            Me.Cursor = Cursors.WaitCursor
            Try
                Dim selectedItem As ListViewItem = lstReportSelection.SelectedItems.Item(0)

                Select Case CType(selectedItem.Tag, VendorReportEnum)
                    Case VendorReportEnum.TerminatedVendors
                        GenerateTerminatedVendorsReport(selectedItem.Text)
                    Case Else
                        GenerateDateRangeReport(CType(selectedItem.Tag, VendorReportEnum), selectedItem.Text)
                End Select
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' The report's only parameter is its name.
        ''' </summary>
        Private Function ReportParameters(ByVal reportName As String) As IReportParameter()
            Return New IReportParameter() {New ReportParameter("parReportName", reportName & " Report")}
        End Function

        Private Sub GenerateTerminatedVendorsReport(ByVal reportName As String)
            Dim theFrm As New frmReportDialogWithDestination
            Dim translator As New Translator
            Try
                theFrm.Text = "Generate " & reportName & " Report"
                theFrm.CtlNoticeType.Visible = False

                If theFrm.ShowDialog() = DialogResult.OK Then
                    Dim items As New TerminatedVendors
                    translator.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.GetTerminatedVendors(), items)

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
            Dim theFrm As New frmReportDialogWithDateRange
            Dim translator As New Translator
            Try
                theFrm.Text = "Generate " & reportName & " Report"
                theFrm.CtlNoticeType.Visible = False
                theFrm.ShowAvailableClinics = False

                If theFrm.ShowDialog() = DialogResult.OK Then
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
                        Case VendorReportEnum.ViolationSummary
                            Dim items As New ViolationSummaryListItems
                            translator.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.GetViolationSummaryListItems(theFrm.StartDate, theFrm.EndDate), items)
                            If items.Count > 0 Then definition = New ViolationSummaryReportDefinition(items, ReportParameters(reportName))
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

        Private Sub ShowNoData()
            ' "No records were found that match the search criteria."
            MsgBox(ResourceManager.GetString(10013), MsgBoxStyle.Exclamation, Me.Text)
        End Sub

#End Region

    End Class

End Namespace
