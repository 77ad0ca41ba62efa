' Describes the income guidelines report by pointing the base definition at
' rptIncomeGuidelinesReport.rpt and binding the guideline list items through
' IncomeGuidelinesReportMapping, with the caller's parameters passed on unchanged.
Imports WIC.Reporting
Public Class IncomeGuidelinesReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "rptIncomeGuidelinesReport.rpt"
    Public Sub New(ByVal incomeGuidelineListItems As CaseloadMgmt.IncomeGuidelineListItems, _
                    ByVal reportParameters As IReportParameter())
        MyBase.Name = "Income GuideLines"
        MyBase.ReportPath = ReportName
        MyBase.Parameters = reportParameters
        MyBase.Data = incomeGuidelineListItems
        MyBase.TTXTableMapping = New IncomeGuidelinesReportMapping
    End Sub
End Class
