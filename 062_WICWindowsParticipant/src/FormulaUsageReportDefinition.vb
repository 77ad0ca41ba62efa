' Assigns a fixed name, the .rpt path resolved once from the application base directory, the
' caller's parameters and formula usage items, and a matching table mapping, giving the formula
' usage report; no subreports are added.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt
Public Class FormulaUsageReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\rptFormulaUsageReport.rpt"

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="formulaUsageItems">The formula usage list </param>
    ''' <param name="reportParameters">Report parameters</param>
    Public Sub New(ByVal formulaUsageItems As WIC.CaseloadMgmt.FormulaUsageListItems, _
                   ByVal reportParameters() As WIC.Reporting.IReportParameter)

        Me.Name = "Formula Usage Report"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = formulaUsageItems
        Me.TTXTableMapping = New FormulaUsageReportMapping()

    End Sub
End Class
