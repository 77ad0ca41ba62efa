' Describes the participant appointment schedule report. The constructor sets the name, fixed
' path, parameters and ParticipantScheduleListItems rows.
Imports WIC.Calendar
Imports WIC.Reporting

Namespace WIC.Windows.Calendar
	''' <summary>
	''' Participant schedule report. The path is fixed, and rows map through
	''' ParticipantAppointmentScheduleReportMapping.
	''' </summary>
	Public Class ParticipantAppointmentScheduleReportDefinition
		Inherits TTXReportDefinition

		''' <summary>
		''' The .rpt is looked up in Reports under the parent of the application base directory, and
		''' the path is fixed once per AppDomain.
		''' </summary>
		Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptParticipantAppointmentScheduleReport.rpt"

		Public Sub New(ByVal participantScheduleListItems As ParticipantScheduleListItems, ByVal reportParameters As IReportParameter())
			Name = "Participant Scheduling"
			ReportPath = ReportName
			Parameters = reportParameters
			Me.Data = participantScheduleListItems
			Me.TTXTableMapping = New ParticipantAppointmentScheduleReportMapping
		End Sub
	End Class
End Namespace
