' Describes the missed-appointments listing and the mapping that binds its table. The constructor
' sets the name, the fixed path, the caller's parameters and the appointment rows, then attaches a
' new MissedAppointmentsReportMapping.
Imports WIC.Calendar
Imports WIC.Reporting

Namespace WIC.Windows.Calendar
	''' <summary>
	''' Missed appointments listing. The path is fixed, and the caller supplies rows and report
	''' parameters.
	''' </summary>
	Public Class MissedAppointmentsReportDefinition
		Inherits TTXReportDefinition

		''' <summary>
		''' The path is resolved relative to the parent of the application base directory and is
		''' computed once per AppDomain.
		''' </summary>
		Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptMissedAppointments.rpt"

		Public Sub New(ByVal data As WIC.Calendar.AppointmentListItems, ByVal reportParameters As IReportParameter())
			Name = "Missed Appointments"
			ReportPath = ReportName
            Parameters = reportParameters
            Me.Data = data
			' Each definition gets its own mapping instance.
			Me.TTXTableMapping = New MissedAppointmentsReportMapping
		End Sub
	End Class

	''' <summary>
	''' This mapping ties the "MissedAppointments" table to "MissedAppointmentListItem" rows through
	''' twenty-two field pairs.
	''' </summary>
	Public Class MissedAppointmentsReportMapping
		Inherits TTXTableMapping

		''' <summary>
		''' Further pairs with different names on each side are Followupdate/FollowupDate,
		''' MemberAddress/AgencyAddress and MemberCity/AgencyCity, so a Member-named report field is
		''' fed from an Agency-named one here.
		''' </summary>
		Public Sub New()
            ' This table name has no "_TTX" suffix, unlike the other mappings.
            MyBase.New("MissedAppointments", "MissedAppointmentListItem")

            ' Renamed pairs include AppointmentKept/IsAppointmentKept, ServiceSiteName/ClinicName,
            ' Telephone/TelePhone and AppointmentType/TypeDescription. Changing either side breaks
            ' that column.
            Me.TTXFieldMappings = New TTXFieldMapping() {New TTXFieldMapping("AgencyId", "AgencyId"), New TTXFieldMapping("AgencyName", "AgencyName"), _
            New TTXFieldMapping("AppointmentComments", "AppointmentComments"), New TTXFieldMapping("AppointmentKept", "IsAppointmentKept"), New TTXFieldMapping("ClinicId", "ClinicId"), _
            New TTXFieldMapping("Days", "Days"), New TTXFieldMapping("FollowupComments", "FollowupComments"), New TTXFieldMapping("Followupdate", "FollowupDate"), _
            New TTXFieldMapping("MemberName", "MemberName"), New TTXFieldMapping("PrescreeningComments", "PrescreeningComments"), New TTXFieldMapping("ServiceSiteName", "ClinicName"), _
            New TTXFieldMapping("StateWicId", "StateWicId"), New TTXFieldMapping("Telephone", "TelePhone"), New TTXFieldMapping("WicStatus", "WicStatus"), _
            New TTXFieldMapping("WicStatusCode", "WicStatusCode"), New TTXFieldMapping("AppointmentDate", "AppointmentDate"), _
            New TTXFieldMapping("AppointmentTime", "AppointmentTime"), New TTXFieldMapping("AppointmentType", "TypeDescription"), _
            New TTXFieldMapping("MemberAddress", "AgencyAddress"), New TTXFieldMapping("MemberCity", "AgencyCity"), _
            New TTXFieldMapping("MemberState", "MemberState"), New TTXFieldMapping("MemberZip", "MemberZip")}
        End Sub
	End Class

End Namespace
