' Builds the initial certification processing standards report definition. The missed appointment
' list and the caller's parameters are fed to a fixed report file. A mapping ties the
' InitialCertifcationsMissed_ttx table to MissedAppointmentListItem properties, and several of
' those properties carry different names from the report fields.
Imports WIC.Reporting

Namespace WIC.Windows.Calendar
	Public Class InitialCertificationMissedReportDefinition
		Inherits TTXReportDefinition

		Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptInitialCertifications.rpt"

		Public Sub New(ByVal data As WIC.Calendar.MissedAppointmentListItems, ByVal reportParameters As IReportParameter())
			Name = "Initial Certification Processing Standards"
			ReportPath = ReportName
			Parameters = reportParameters
			Me.Data = data
			Me.TTXTableMapping = New InitialCertificationMissedReportMapping
		End Sub
	End Class

	Public Class InitialCertificationMissedReportMapping
		Inherits TTXTableMapping

		Public Sub New()
			MyBase.New("InitialCertifcationsMissed_ttx", "MissedAppointmentListItem")

			' Five pairs differ between sides: AppointmentKept with IsAppointmentKept,
			' Followupdate with FollowupDate, ServiceSiteName with ClinicName, Telephone1 with
			' TelePhone1, and WicStatus with WicStatusCode. Edits must keep each side's exact
			' spelling and case.
			Me.TTXFieldMappings = New TTXFieldMapping() {New TTXFieldMapping("AgencyId", "AgencyId"), New TTXFieldMapping("AgencyName", "AgencyName"), New TTXFieldMapping("AppointmentComments", "AppointmentComments"), New TTXFieldMapping("AppointmentKept", "IsAppointmentKept"), New TTXFieldMapping("ClinicId", "ClinicId"), New TTXFieldMapping("Days", "Days"), New TTXFieldMapping("FollowupComments", "FollowupComments"), New TTXFieldMapping("Followupdate", "FollowupDate"), New TTXFieldMapping("MemberName", "MemberName"), New TTXFieldMapping("PrescreeningComments", "PrescreeningComments"), New TTXFieldMapping("RequestedDate", "RequestedDate"), New TTXFieldMapping("ScheduleDate", "ScheduleDate"), New TTXFieldMapping("ServiceSiteName", "ClinicName"), New TTXFieldMapping("StateWicId", "StateWicId"), New TTXFieldMapping("Telephone1", "TelePhone1"), New TTXFieldMapping("WicStatus", "WicStatusCode"), New TTXFieldMapping("APPOINTMENTTIME", "APPOINTMENTTIME")}
		End Sub
	End Class
End Namespace
