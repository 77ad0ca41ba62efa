' Defines the Routine Monitoring report, binding RoutineMonitoringReportListItems to the
' VendorRoutine.rpt layout through RoutineMonitoringReportMapping, which produces the rows.
Imports WIC.Vendor

Imports WIC.Reporting
Imports System.Text

Public Class RoutineMonitoringReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportName As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\VendorRoutine.rpt").ToString

    Sub New(ByVal routineMonitoringReportListItems As RoutineMonitoringReportListItems, ByVal reportParameters() As IReportParameter)
        Name = "Routine Monitoring"
        ReportPath = ReportName
        ' The caller's array is passed on unchanged.
        Parameters = reportParameters
        Me.Data = routineMonitoringReportListItems
        TTXTableMapping = New RoutineMonitoringReportMapping()
    End Sub

End Class
