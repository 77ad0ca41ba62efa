' Defines the Outstanding Application report, binding OutstandingApplicationListItems to
' OutstandingApplication.rpt through OutstandApplicationsReportMapping, which produces the report
' rows.
Imports WIC.Vendor

Imports WIC.Reporting
Imports System.Text

Public Class OutstandingApplicationsReportDefinition : Inherits TTXReportDefinition

    ''' <summary>
    ''' Shared by all instances and resolved against the Reports folder one level above the
    ''' application base directory.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\OutstandingApplication.rpt").ToString

    Sub New(ByVal outstandingApplicaitonListItems As OutstandingApplicationListItems, ByVal reportParameters() As IReportParameter)
        Name = "Outstanding Application"
        ReportPath = ReportName
        Parameters = reportParameters
        Me.Data = outstandingApplicaitonListItems
        TTXTableMapping = New OutstandApplicationsReportMapping()
    End Sub

End Class
