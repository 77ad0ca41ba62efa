' Maps the income guidelines report to its list item with six pairs: fiscal year, household size,
' and four poverty levels.
Imports WIC.Reporting


Public Class IncomeGuidelinesReportMapping
    Inherits TTXTableMapping

    Sub New()
        ' The base call comes first and passes IncomeGuidelines_ttx with a lower-case suffix,
        ' unlike the other mappings.
        MyBase.New("IncomeGuidelines_ttx", "IncomeGuidelineListItem")

        ' The poverty levels here are 100, 133, 170 and 185, each an upper-case first name paired
        ' with its mixed-case form.
        TTXFieldMappings = New TTXFieldMapping() _
        {
         New TTXFieldMapping("FISCALYEAR", "FiscalYear"), _
         New TTXFieldMapping("HOUSEHOLDSIZE", "HouseholdSize"), _
         New TTXFieldMapping("POVERTY100", "Poverty100"), _
         New TTXFieldMapping("POVERTY133", "Poverty133"), _
         New TTXFieldMapping("POVERTY170", "Poverty170"), _
         New TTXFieldMapping("POVERTY185", "Poverty185")
         }
    End Sub

End Class
