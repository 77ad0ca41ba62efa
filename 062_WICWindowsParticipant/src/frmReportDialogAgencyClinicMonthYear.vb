''' <summary>
''' The state office's month and year report dialog for the participant high risk and breastfeeding
''' summary reports: the report-by dialog (state, agency or clinic; month and year) that, on OK, makes the
''' summary named by ReportNameType for the chosen scope and month and sends it where chosen.
''' </summary>
Public Class frmReportDialogAgencyClinicMonthYear
    Inherits frmReportDialogWithReportByClinic

    ''' <summary>
    ''' ParticipantHighRisk gives the high risk summary; any other value gives the breastfeeding
    ''' summary.
    ''' </summary>
    Public Property ReportNameType As WIC.Participant.ClinicReportTypeEnum

    Public Sub New()
        MonthFrequency = MonthFrequencyEnum.Monthly
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        MyBase.OnFormClosed(e)
        ' The report is built only after an OK close. Cancel and the close box return without
        ' fetching anything.
        If DialogResult <> DialogResult.OK Then Return
        Try
            Dim heading As String = WIC.LocalCache.BusinessRules.GetReportHeading()
            ' MonthName uses the current culture, so month 3 becomes "March" followed by a space
            ' and the year.
            Dim period As String = MonthName(SelectedMonth) & " " & SelectedYear.ToString()
            ' The report shows the full name from the user's profile, not the login name.
            Dim user As String = WIC.ServiceAgents.Instance.SystemServicesAgent().GetUserProfile(WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Identity.Name).FullName
            Dim definition As WIC.Reporting.IReportDefinition
            ' Both services take the same agency, clinic, month, year and report-by scope. Each
            ' parameter list uses the names its own definition expects, so "rBy" and "rby" differ
            ' in case.
            If ReportNameType = WIC.Participant.ClinicReportTypeEnum.ParticipantHighRisk Then
                definition = New ParticipantsHighRiskSummaryDefinition(WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetHighRiskParticipantsSummary(AgencyId, ClinicId, SelectedMonth, SelectedYear, ReportType), {
                    New WIC.Reporting.ReportParameter("RPTHEADING", heading), New WIC.Reporting.ReportParameter("RPTName", "Participant High Risk Report"),
                    New WIC.Reporting.ReportParameter("MonthYear", period), New WIC.Reporting.ReportParameter("parUser", user), New WIC.Reporting.ReportParameter("rBy", ReportType.ToString())})
            Else
                definition = New BFSummaryReportDefinition(WIC.ServiceAgents.Instance.BreastfeedingServicesAgent.GetBFSummaryReportItems(AgencyId, ClinicId, SelectedMonth, SelectedYear, ReportType), {
                    New WIC.Reporting.ReportParameter("parReportHeading", heading), New WIC.Reporting.ReportParameter("parReportName", "Breastfeeding Summary Report"),
                    New WIC.Reporting.ReportParameter("MonthYear", period), New WIC.Reporting.ReportParameter("parStaffMember", user),
                    New WIC.Reporting.ReportParameter("parInvokedFrom", "State"), New WIC.Reporting.ReportParameter("rby", ReportType.ToString())})
            End If
            ' Any destination other than Printer or File goes to the viewer.
            Select Case OutputDestination
                Case WIC.Reporting.OutputDestination.Printer
                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter(definition)
                Case WIC.Reporting.OutputDestination.File
                    WIC.Windows.Reporting.ReportManager.SendReportToFile(definition)
                Case Else
                    WIC.Windows.Reporting.ReportManager.SendReportToViewer(definition)
            End Select
        Catch ex As Exception
            ' A failure in the fetch or in sending the report is reported here, after the form has
            ' already closed.
            HandleException(ex, Text)
        End Try
    End Sub

End Class
