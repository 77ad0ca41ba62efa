' Describes the upcoming high-risk appointments report, taking appointment rows and parameters
' from the caller.
Imports WIC.Calendar
Imports WIC.Reporting

Namespace WIC.Windows.Calendar
	''' <summary>
	''' Upcoming high-risk appointments. The path is fixed, and rows map through
	''' UpcomingHighRiskApptsReportMapping.
	''' </summary>
	Public Class UpcomingHighRiskApptsReportDefinition
		Inherits TTXReportDefinition

		''' <summary>
		''' The path points one folder above the application base directory into Reports and is
		''' computed once per AppDomain.
		''' </summary>
		Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptUpcomingHighRiskAppointments.rpt"

        Public Sub New(ByVal appointmentListItems As WIC.Calendar.AppointmentListItems, ByVal reportParameters As IReportParameter())
			Name = "Upcoming High Risk Appointments"
			ReportPath = ReportName
            Parameters = reportParameters
            Me.Data = appointmentListItems
            Me.TTXTableMapping = New UpcomingHighRiskApptsReportMapping
        End Sub
	End Class
End Namespace
