' Describes the income eligibility report: the main layout is rptIncomeEligibilityReport.rpt in
' the Reports folder one level above the application base directory, it reads the list items
' through IncomeEligibilityReportMapping, and it carries one sub-report named WomanTotals.
Imports WIC.Reporting
Public Class IncomeEligibilityReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "rptIncomeEligibilityReport.rpt"
    Public Sub New(ByVal incomeEligibilityListItems As CaseloadMgmt.IncomeEligibilityListItems, _
                    ByVal reportParameters As IReportParameter())
        MyBase.Name = "Income Eligibility"
        MyBase.ReportPath = ReportName
        MyBase.Parameters = reportParameters
        MyBase.Data = incomeEligibilityListItems
        MyBase.TTXTableMapping = New IncomeEligibilityReportMapping

        Dim subReportDefinition As New SubReportDefinition()
        subReportDefinition.SubReportName = "WomanTotals"

        subReportDefinition.Data = incomeEligibilityListItems
        ' The sub-report gets the same list object and the same mapping type, rebound to the
        ' IncomeEligibility_TTX table, so WomanTotals draws on the rows the main report uses.
        Dim mapping As New IncomeEligibilityReportMapping()
        mapping.TTXTableName = "IncomeEligibility_TTX"
        subReportDefinition.TTXTableMapping = mapping

        MyBase.SubReportDefinitions = New SubReportDefinitions()
        MyBase.SubReportDefinitions.Add(subReportDefinition)
    End Sub
End Class
