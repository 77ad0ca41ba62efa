' Builds the no show rate report definition. The same appointment list feeds both the main report
' and a GrandTotalforClinics subreport, each through its own NoShowAppointmentReportMapping
' instance.
Imports WIC.Calendar
Imports WIC.Reporting

Namespace WIC.Windows.Calendar
	Public Class NoShowAppointmentReportDefinition
		Inherits TTXReportDefinition

		Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptNoShowAppointment.rpt"

		Public Sub New(ByVal data As WIC.Calendar.NoShowAppointmentListItems, ByVal reportParameters As IReportParameter())
			Name = "No Show Rate"
			ReportPath = ReportName
			Parameters = reportParameters
			Me.Data = data
            Me.TTXTableMapping = New NoShowAppointmentReportMapping

            ' The subreport is added to the inherited SubReportDefinitions collection; unlike the
            ' other definitions, this constructor does not create that collection.
            Dim subreport = New SubReportDefinition()
            subreport.SubReportName = "GrandTotalforClinics"
            subreport.Data = data
            subreport.TTXTableMapping = New NoShowAppointmentReportMapping
            Me.SubReportDefinitions.Add(subreport)
		End Sub
	End Class
End Namespace
