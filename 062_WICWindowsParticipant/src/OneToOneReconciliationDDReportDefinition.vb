' Describes the direct-distribution one-to-one reconciliation report, fed straight from a DataSet
' with no table mapping.
Imports WIC.Reporting
Imports WIC.Common
Public Class OneToOneReconciliationDDReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReportParameters As IReportParameter()
    Private Shared ReadOnly ReportLocation As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "rptOneToOneReconDD.rpt"
    Public Sub New(ByVal dataSet As DataSet, _
                    ByVal reportParameters As IReportParameter())
        MyBase.Name = "One to One Reconciliation Report - Direct Distribution"
        MyBase.ReportPath = ReportLocation
        MyBase.Parameters = reportParameters
        MyBase.Data = dataSet
    End Sub
End Class
