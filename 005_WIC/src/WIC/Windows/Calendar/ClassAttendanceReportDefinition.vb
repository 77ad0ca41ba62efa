' Builds the class attendance report definition. The class attendance list and the caller's
' parameters are fed to a fixed report file, through a mapping that pairs the
' rptClassAttendance_TTX table with ClassAttendanceListItem fields.
Imports WIC.Calendar
Imports WIC.Reporting

Namespace WIC.Windows.Calendar
	Public Class ClassAttendanceReportDefinition
		Inherits TTXReportDefinition

		''' <summary>
		''' Computed once per application domain. It resolves to a Reports folder beside the base
		''' directory's folder, because of the "..\" segment.
		''' </summary>
		Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptClassAttendance.rpt"

		Public Sub New(ByVal classAttendanceListItems As ClassAttendanceListItems, ByVal reportParameters As IReportParameter())
			Name = "Class Attendance"
			ReportPath = ReportName
			Parameters = reportParameters
			Me.Data = classAttendanceListItems
			Me.TTXTableMapping = New ClassAttendanceReportMapping
		End Sub
	End Class

	Public Class ClassAttendanceReportMapping
		Inherits TTXTableMapping

		Public Sub New()
			MyBase.New("rptClassAttendance_TTX", "ClassAttendanceListItem")

			' Each pair repeats the same name on both sides, including the lowercase Clinicname.
			Me.TTXFieldMappings = New TTXFieldMapping() {New TTXFieldMapping("AgencyId", "AgencyId"), New TTXFieldMapping("AgencyName", "AgencyName"), New TTXFieldMapping("ClinicId", "ClinicId"), New TTXFieldMapping("Clinicname", "Clinicname"), New TTXFieldMapping("ClassDate", "ClassDate"), New TTXFieldMapping("ClassTime", "ClassTime"), New TTXFieldMapping("ClassTypeId", "ClassTypeId"), New TTXFieldMapping("Topic", "Topic"), New TTXFieldMapping("AppointmentResourceId", "AppointmentResourceId"), New TTXFieldMapping("ResourceName", "ResourceName"), New TTXFieldMapping("StateWicId", "StateWicId"), New TTXFieldMapping("MemberName", "MemberName"), New TTXFieldMapping("EnrollmentKept", "EnrollmentKept")}
		End Sub
	End Class
End Namespace
