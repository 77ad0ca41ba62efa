' Describes the nutrition education contacts report, binding the contact list items through
' NutritionContactReportMapping to NutritionEducationContacts.rpt with the caller's parameters.
Imports WIC.Reporting
Public Class NutritionContactReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReportParameters As IReportParameter()
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "NutritionEducationContacts.rpt"

    Public Sub New(ByVal data As CaseloadMgmt.NutritionContactReportListItems, _
                    ByVal reportParameters As IReportParameter())
        MyBase.Name = "Nutrition Education Contacts Report"
        MyBase.ReportPath = ReportName
        MyBase.Parameters = reportParameters
        MyBase.Data = data
        MyBase.TTXTableMapping = New NutritionContactReportMapping
    End Sub
End Class
