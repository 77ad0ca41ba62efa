' Builds the kept versus missed appointments report definition. The same list and the same kind of
' table mapping feed both the main report and an AgencyGrand subreport, so the subreport
' summarizes exactly the rows the main report shows. Parameters come from the caller unchanged.
Imports WIC.Calendar
Imports WIC.Reporting

Namespace WIC.Windows.Calendar
	Public Class KeptVsMissedAppointmentsReportDefinition
		Inherits TTXReportDefinition

		Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptKeptVsMissedAppointment.rpt"

        Public Sub New(ByVal keptVsMissedAppointmentsListItems As WIC.Calendar.KeptVsMissedAppointmentsListItems, ByVal reportParameters As IReportParameter())
			Name = "Kept Vs Missed Appointments"
			ReportPath = ReportName
            Parameters = reportParameters
            Me.Data = keptVsMissedAppointmentsListItems

            Me.TTXTableMapping = New KeptVsMissedAppointmentsReportMapping

            ' A new subreport collection is created before adding, so the definition holds just
            ' the one AgencyGrand subreport.
            Me.SubReportDefinitions = New SubReportDefinitions()

            Dim subReport = New SubReportDefinition()

            subReport.SubReportName = "AgencyGrand"
            ' The subreport reads the same list instance as the main report, not a copy or a
            ' filtered set.
            subReport.Data = keptVsMissedAppointmentsListItems
            ' A separate mapping instance is created for the subreport, although it is configured
            ' exactly like the main one.
            subReport.TTXTableMapping = New KeptVsMissedAppointmentsReportMapping
            Me.SubReportDefinitions.Add(subReport)
        End Sub
	End Class

	Public Class KeptVsMissedAppointmentsReportMapping
		Inherits TTXTableMapping

		Public Sub New()
            MyBase.New("rptKeptVsMissedAppointment_TTX", "KeptVsMissedAppointmentsListItem")

			' Every pair keeps the same name on both sides, including the lowercase k in
			' ConfirmedAppointmentkept.
			Me.TTXFieldMappings = New TTXFieldMapping() {New TTXFieldMapping("AgencyId", "AgencyId"), _
				New TTXFieldMapping("ClinicId", "ClinicId"), New TTXFieldMapping("ClinicName", "ClinicName"), _
				New TTXFieldMapping("AppointmentDate", "AppointmentDate"), New TTXFieldMapping("AppointmentTypeId", "AppointmentTypeId"), _
				New TTXFieldMapping("AppointmentDescription", "AppointmentDescription"), New TTXFieldMapping("AppointmentKept", "AppointmentKept"), _
				New TTXFieldMapping("AppointmentMissed", "AppointmentMissed"), New TTXFieldMapping("ConfirmedAppointmentkept", "ConfirmedAppointmentkept"), _
				New TTXFieldMapping("ConfirmedAppointmentMissed", "ConfirmedAppointmentMissed")}
		End Sub
	End Class
End Namespace
