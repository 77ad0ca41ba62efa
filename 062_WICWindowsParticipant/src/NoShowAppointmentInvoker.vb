' Supplies the data and the definition for the no-show appointment report. The constructor sets
' the report file, the portrait layout, the help keyword and dialog options that disable on-screen
' display and PDF and cap dates at today. GetReportData reads the agency, clinic and date range
' from a frmReportDialogBase, fetches no-show appointments through the calendar service agent and
' renames the table to NoShowAppointment_ttx. GetReportDefinition passes FromDate and ToDate,
' which GetReportData copied from the dialog, as parameters. It binds ReportData to both the main
' report and the GrandTotalforClinics subreport.
Imports System.Text
Imports WIC.Windows.Common
Imports WIC.Windows.Calendar
Imports WIC.Windows.Reporting
Imports WIC.Calendar
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.ServiceAgents
Imports System.Collections.Generic
Imports System.Windows.Forms

Public Class NoShowAppointmentInvoker
    Inherits ReportInvoker

    Public Sub New(ByVal ReportType As CrystalReportTypeEnum, ByVal Icon As Drawing.Icon)
        MyBase.New(ReportType, Icon)
        ReportPath = New StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\rptNoShowAppointment.rpt").ToString()
        HelpKeyword = "Clinic\Generate_No_Show_Report_SCREEN.htm"
        PaperOrientation = WIC.Reporting.PaperOrientation.Portrait

        With InterfaceStyle
            .UseCurrentAgency = True
            .ShowClinicListBox = True
            .ShowDateRange2 = True
            .ShowReportDestination = True
            .DisableDisplayOnScreen = True
            .DisableSaveAsPDF = True
            .MaxDate = Date.Today
        End With

        ReportName = Me.ReportName

    End Sub

#Region "Get report data and definition"

    Protected Overrides Function GetReportData(ByVal ReportDialog As System.Windows.Forms.Form) As System.Data.DataSet

        If TypeOf ReportDialog Is frmReportDialogBase Then
            Dim ReportDialogBase As frmReportDialogBase = ReportDialog
            OutputDestination = ReportDialogBase.OutputDestination
            FromDate = ReportDialogBase.ApplicationFromDate
            ToDate = ReportDialogBase.ApplicationToDate
            ReportPeriod = ReportDialogBase.DisplayDateRange

            Dim NoShowAppointementList As WIC.Calendar.NoShowAppointmentListItems
            ' ToDate is passed before FromDate in this call.
            NoShowAppointementList = ServiceAgents.Instance.CalendarServicesAgent.GetNoshowAppointments(ReportDialogBase.AgencyIDs, Me.ToDate, Me.FromDate, ReportDialogBase.CurrentServiceSiteIDs)

            ' The report's table (and its GrandTotalforClinics subreport's) is NoShowAppointment_ttx.
            Dim data As DataSet = ReportEngine.Object2DataSet(NoShowAppointementList)
            ' If the converted DataSet has no table by that name, it is returned without renaming.
            If data.Tables.Contains("NoShowAppointmentListItem") Then data.Tables("NoShowAppointmentListItem").TableName = "NoShowAppointment_ttx"
            Return data
        Else
            ' Any form not derived from frmReportDialogBase is rejected, because the filters come
            ' only from that dialog type.
            Throw New NotSupportedException
        End If
    End Function

    Protected Overrides Function GetReportDefinition() As WIC.Reporting.TTXReportDefinition
        Dim RptDefinition As TTXReportDefinition = MyBase.GetReportDefinition()
        RptDefinition.Data = ReportData
        Dim Parameters As New System.Collections.Generic.List(Of ReportParameter)
        Parameters.Add(New ReportParameter("parReportName", ReportName))
        Parameters.Add(New ReportParameter("parStaffMember", UserName))
        Parameters.Add(New ReportParameter("parFrom", FromDate))
        Parameters.Add(New ReportParameter("parTo", ToDate))
        Parameters.Add(New ReportParameter("parDoh", StateName))
        ' RowCount is read after Data has been assigned on the definition, and it is passed as a
        ' string.
        Parameters.Add(New ReportParameter("parRowCount", CType(RptDefinition.RowCount, String)))
        RptDefinition.TTXTableMapping = New Windows.Calendar.NoShowAppointmentReportMapping
        RptDefinition.Parameters = Parameters.ToArray()

        ' The subreport gets the same ReportData and its own new mapping instance, so its table
        ' also binds to NoShowAppointment_ttx.
        Dim GrandTotalForClinicSubrpt As New SubReportDefinition
        GrandTotalForClinicSubrpt.SubReportName = "GrandTotalforClinics"
        GrandTotalForClinicSubrpt.Data = ReportData
        GrandTotalForClinicSubrpt.TTXTableMapping = New Windows.Calendar.NoShowAppointmentReportMapping
        RptDefinition.SubReportDefinitions.Add(GrandTotalForClinicSubrpt)

        Return RptDefinition
    End Function

#End Region
End Class
