' Defines the clinic group class calendar report. It combines a fixed report file, caller-supplied
' parameters and group class list items, which GroupClassCalendarReportMapping maps into report
' fields.
Imports WIC.Calendar
Imports WIC.Reporting

Public Class GroupClassCalendarReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    ''' <summary>
    ''' Resolved once from the application base directory, one folder up and then into Reports.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\ClinicClassCalendar.rpt"
    Private Shared ReportParameters() As IReportParameter

    Public Sub New(ByVal data As WIC.Calendar.GroupClassCalendarListItems, ByVal reportParameters() As WIC.Reporting.IReportParameter)
        MyBase.Name = "Clinic Group Class Calendar Report"
        MyBase.ReportPath = ReportName
        MyBase.Parameters = reportParameters
        MyBase.Data = data
        MyBase.TTXTableMapping = New GroupClassCalendarReportMapping()
    End Sub

End Class
