Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt
Public Class FormulaContNContReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    Private Shared ReportParameters() As IReportParameter

    ''' <summary>
    ''' Resolved once from the base directory. The layout must sit in the Reports folder one level
    ''' up.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\ContractNonContractFormula.rpt"


    Public Sub New(ByVal data As WIC.CaseloadMgmt.FormulaContNContReportListItems, _
                   ByVal reportParameters() As WIC.Reporting.IReportParameter)
        Me.Name = "Contract/Non-contract Formula Report"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = data
        Me.TTXTableMapping = New FormulaContNContReportMapping()
    End Sub
End Class
