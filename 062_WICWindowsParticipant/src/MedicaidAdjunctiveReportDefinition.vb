' Describes the Medicaid adjunctive eligibility report, pairing its layout file with the list
' items and MedicaidAdjunctiveReportMapping.
Imports WIC.Reporting
Public Class MedicaidAdjunctiveReportDefinition
    Inherits TTXReportDefinition
        ''' <summary>
        ''' Built once when the type is first used; the Reports folder is found one level above the
        ''' application base directory.
        ''' </summary>
        Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "rptMedicaidAdjunctiveReport.rpt"
        Public Sub New(ByVal medicaidAdjunctiveListItems As CaseloadMgmt.MedicaidAdjunctiveListItems, _
                        ByVal reportParameters As IReportParameter())
            MyBase.Name = "Medicaid Adjunctive Eligibilty"
            MyBase.ReportPath = ReportName
            MyBase.Parameters = reportParameters
            MyBase.Data = medicaidAdjunctiveListItems
            MyBase.TTXTableMapping = New MedicaidAdjunctiveReportMapping
        End Sub
    End Class
