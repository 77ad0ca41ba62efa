' Describes the migrant enrollment report, binding the migrant list items through
' MigrantReportMapping to rptMigrantEnrollmentReport.rpt with the caller's parameters.
Imports WIC.Reporting
Imports WIC.Common
Public Class MigrantReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReportParameters As IReportParameter()

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "rptMigrantEnrollmentReport.rpt"
    Public Sub New(ByVal data As CaseloadMgmt.MigrantReportListItems, _
                    ByVal reportParameters As IReportParameter())
        MyBase.Name = "Migrant Report"
        MyBase.ReportPath = ReportName
        MyBase.Parameters = reportParameters
        MyBase.Data = data
        MyBase.TTXTableMapping = New MigrantReportMapping
    End Sub

End Class
