Option Explicit On 

Option Strict On
Imports WIC.Calendar


''' -----------------------------------------------------------------------------
''' <summary>
''' Report definition used to print a clinic-filtered calendar.
''' </summary>
''' -----------------------------------------------------------------------------
Public Class ClinicDetailCalendarReportDefinition
	Inherits WIC.Reporting.TTXReportDefinition

	''' <summary>
	''' Resolved once for the class: the Reports folder one level above the application base
	''' directory.
	''' </summary>
	Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptClinicCalendar.rpt"

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Initialized constructor.
	''' </summary>
	''' <param name="clinicDetailCalendarListItems">ClinicDetailCalendarListItem collection</param>
	''' <param name="reportParameters">Report parameters</param>
	''' -----------------------------------------------------------------------------
	Public Sub New(ByVal clinicDetailCalendarListItems As ClinicDetailCalendarListItems, _
	               ByVal reportParameters() As WIC.Reporting.IReportParameter)

		' Set the report name and report path.
		Me.Name = "Clinic Calendar Report"
		Me.ReportPath = ReportName

		' Set the report parameter.
		Me.Parameters = reportParameters

		' Set the report data.
		Me.Data = clinicDetailCalendarListItems
		' The main report and the subreport each get their own mapping instance.
		Me.TTXTableMapping = New ClinicDetailCalendarReportMapping

		' Instantiate a new subreports collection.
		Me.SubReportDefinitions = New WIC.Reporting.SubReportDefinitions

		' Bind the data to subreports.
		Dim className As WIC.Reporting.SubReportDefinition = New WIC.Reporting.SubReportDefinition
		' Must match the subreport's name inside the report file, or no data is bound to it.
		className.SubReportName = "ClassTypeReport"
		' The subreport is fed the same items as the main report.
		className.Data = clinicDetailCalendarListItems
		className.TTXTableMapping = New ClinicDetailCalendarReportMapping
		Me.SubReportDefinitions.Add(className)
	End Sub
End Class
