' Sets up the formula compliance report by binding the caller's compliance items and parameters to
' a fixed .rpt file through its own table mapping type; no subreports are added.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt
Public Class FormulaComplianceReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    Private Shared ReportParameters() As IReportParameter

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\FormulaCompliance.rpt"

    Public Sub New(ByVal data As WIC.CaseloadMgmt.FormulaComplianceListItems, _
                       ByVal reportParameters() As WIC.Reporting.IReportParameter)
        Me.Name = "Formula Compliance Report"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = data
        Me.TTXTableMapping = New FormulaComplianceReportMapping()
    End Sub

End Class
