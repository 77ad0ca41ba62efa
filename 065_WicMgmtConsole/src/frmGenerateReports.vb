' Lists the MIMETO reports in a list view and, on double-click, runs the chosen report through its
' criteria dialog. Each Generate method shows its criteria form modally, turns the answers into a
' Parameter/Value table, fetches the report data from the data sync service and passes it to
' SendReport. SendReport adds the heading and user name parameters and routes the report by the
' dialog's ReportDestination. The wait cursor set before the service call is reset by the
' double-click handler's Finally.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.ServiceAgents
Imports WIC.Shared.Settings
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting

''' <summary>
''' The MIMETO administrative reports (File › Reports): a double-click asks the report's criteria
''' and sends the report where the criteria dialog says. The caller sets the icon.
''' </summary>
Public Class frmGenerateReports

    Private Const WindowTitle As String = "Generate MIMETO Reports"
    ''' <summary>
    ''' Each report name is both the list text and a Select Case key in
    ''' lstReportSelection_DoubleClick, so the names must stay distinct; changing a constant keeps
    ''' both uses in step.
    ''' </summary>
    Private Const CheckoutHistoryReport As String = "MIMETO Checkout History"
    Private Const CheckoutHistoryReportDescription As String = "Clinic checkouts and their data synchronization, by date range, clinic and machine."
    Private Const OverallMetricsReport As String = "MIMETO Overall Data Synchronization Metrics"
    Private Const OverallMetricsReportDescription As String = "Overall data synchronization metrics for a date range."

    ''' <summary>
    ''' The whole range sent when the criteria leave the dates open ("All Data").
    ''' </summary>
    Private Const AllDataBeginDate As String = "01/01/1980"
    ''' <summary>
    ''' Used only for the All Data choice of the checkout history report; an open From date falls
    ''' back to AllDataBeginDate alone.
    ''' </summary>
    Private Const AllDataEndDate As String = "12/31/2099"

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#Region " Report list "
    Private Sub AddItemToList(ByVal reportName As String, ByVal reportDesc As String)
        ' Every report gets image index 0; the description fills the second column.
        Dim lvItem As System.Windows.Forms.ListViewItem = Me.lstReportSelection.Items.Add(reportName, 0)
        lvItem.SubItems.Add(reportDesc)
    End Sub

    ''' <summary>
    ''' The Parameter/Value table the MIMETO report queries read.
    ''' </summary>
    Private Shared Function NewParameterTable() As System.Data.DataTable
        ' Both Generate methods build a fresh table per run, with the same table name and
        ' namespace.
        Dim parameters As New System.Data.DataTable("DTParms", "nsDTParms")
        parameters.Columns.Add("Parameter", GetType(String))
        parameters.Columns.Add("Value", GetType(String))
        Return parameters
    End Function

    ''' <summary>
    ''' The report heading and the user's name, the two values every MIMETO report prints.
    ''' </summary>
    Private Shared Function HeadingParameters() As ReportParameter()
        ' Upper bound 1 gives a two-element array: heading at 0, user name at 1.
        Dim rptParameters(1) As ReportParameter
        rptParameters(0) = New ReportParameter
        rptParameters(0).Name = "RPTHeading"
        rptParameters(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading
        rptParameters(1) = New ReportParameter
        rptParameters(1).Name = "UserName"
        Dim authMgr As New WIC.Shared.Security.AuthenticationManager()
        rptParameters(1).Value = authMgr.CurrentUser.FullName
        Return rptParameters
    End Function

    Private Shared Sub SendReport(ByVal reportData As System.Data.DataSet, ByVal reportFile As String, ByVal destination As OutputDestination, ByVal title As String)
        Dim rptParameters() As ReportParameter = HeadingParameters()
        ' The report file is looked up in a Reports folder one level above the application's base
        ' directory.
        Dim phyReportFile As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\" & reportFile

        ' Printer prints one landscape simplex copy on the laser output printer, File writes PDF,
        ' Excel writes an Excel file, and any other destination opens the viewer under the report
        ' title.
        If destination = OutputDestination.Printer Then
            ReportManager.SendReportToPrinter(reportData, rptParameters, phyReportFile, PrinterType.LaserOutputPrinter, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
        ElseIf destination = OutputDestination.File Then
            ReportManager.SendReportToFile(reportData, rptParameters, phyReportFile, OutputFileFormat.PDF)
        ElseIf destination = OutputDestination.Excel Then
            ReportManager.SendReportToFile(reportData, rptParameters, phyReportFile, OutputFileFormat.Excel)
        Else
            ReportManager.SendReportToViewer(reportData, rptParameters, phyReportFile, PrinterType.LaserOutputPrinter, title, 1, PaperOrientation.Landscape, False)
        End If
    End Sub

    Private Sub GenerateCheckoutHistoryReport()
        ' Using disposes the criteria form on every path, including the early Exit Sub when the
        ' dialog is not confirmed.
        Using criteria As New frmMIMETOReportCriteria1(Me.Icon)
            criteria.Text = CheckoutHistoryReport
            If criteria.ShowDialog() <> DialogResult.OK Then Exit Sub

            Dim parameters As System.Data.DataTable = NewParameterTable()
            ' All Data sends only the full date range, with no clinic or machine rows.
            If criteria.radAllData.Checked Then
                parameters.Rows.Add("BeginDate", AllDataBeginDate)
                parameters.Rows.Add("EndDate", AllDataEndDate)
            Else
                ' An open From date falls back to AllDataBeginDate; a set one is written with
                ' ToShortDateString, while the end date is the criteria form's own value turned to
                ' text with ToString.
                If IsDBNull(criteria.uccFrom.Value) Then
                    parameters.Rows.Add("BeginDate", AllDataBeginDate)
                Else
                    parameters.Rows.Add("BeginDate", CDate(criteria.uccFrom.Value).ToShortDateString)
                End If
                parameters.Rows.Add("EndDate", criteria.GetToDateTimeFromControlFORSQL().ToString())
                ' A clinic row is added only when the clinic choice is checked and a clinic is
                ' selected, and a machine row only when All Machines is off and a machine is
                ' selected; an unfilled choice adds no row.
                If criteria.radClinic.Checked AndAlso criteria.cboClinic.SelectedIndex <> -1 Then
                    parameters.Rows.Add("ClinicID", CStr(criteria.cboClinic.SelectedValue))
                End If
                If Not criteria.chkAllMachines.Checked AndAlso criteria.lbMachines.SelectedItem IsNot Nothing Then
                    parameters.Rows.Add("MachineName", CStr(criteria.lbMachines.SelectedItem))
                End If
            End If

            ' Reset by lstReportSelection_DoubleClick's Finally, which also covers a failed
            ' service call.
            Me.Cursor = Cursors.WaitCursor
            Dim svc As New DataSyncServicesMIMETOAgent(True)
            SendReport(svc.rptMIMETO002(parameters), "MIMETO002.rpt", criteria.ReportDestination, CheckoutHistoryReport)
        End Using
    End Sub

    Private Sub GenerateOverallMetricsReport()
        Using criteria As New frmMIMETOReportCriteria2(Me.Icon)
            criteria.Text = OverallMetricsReport
            If criteria.ShowDialog() <> DialogResult.OK Then Exit Sub

            Dim parameters As System.Data.DataTable = NewParameterTable()
            ' This report has no All Data choice or filters; only the two dates are sent, with the
            ' same From fallback as the checkout history report.
            If IsDBNull(criteria.uccFrom.Value) Then
                parameters.Rows.Add("BeginDate", AllDataBeginDate)
            Else
                parameters.Rows.Add("BeginDate", CDate(criteria.uccFrom.Value).ToShortDateString)
            End If
            parameters.Rows.Add("EndDate", criteria.GetToDateTimeFromControlFORSQL().ToString())

            Me.Cursor = Cursors.WaitCursor
            Dim svc As New DataSyncServicesMIMETOAgent(True)
            SendReport(svc.rptMIMETO003(parameters), "MIMETO003.rpt", criteria.ReportDestination, OverallMetricsReport)
        End Using
    End Sub
#End Region

#Region " Events "
    Private Sub frmGenerateReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.ManagementConsole)
            AddItemToList(CheckoutHistoryReport, CheckoutHistoryReportDescription)
            AddItemToList(OverallMetricsReport, OverallMetricsReportDescription)
            ' Sorts the list by column 0, the report name.
            Me.lstReportSelection.ListViewItemSorter = New ListViewItemComparer(0)
            Me.lstReportSelection.Sort()
        Catch exp As System.Exception
            HandleException(exp, Me.Text)
        End Try
    End Sub

    Private Sub lstReportSelection_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstReportSelection.DoubleClick
        Try
            ' A double-click with nothing selected throws here, and HandleException reports it.
            Select Case lstReportSelection.SelectedItems(0).Text
                ' A selected name matching neither constant does nothing.
                Case CheckoutHistoryReport
                    GenerateCheckoutHistoryReport()
                Case OverallMetricsReport
                    GenerateOverallMetricsReport()
            End Select
        Catch exp As System.Exception
            HandleException(exp, Me.Text)
        Finally
            ' Restores the cursor a Generate method set, whether the report ran or failed.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
