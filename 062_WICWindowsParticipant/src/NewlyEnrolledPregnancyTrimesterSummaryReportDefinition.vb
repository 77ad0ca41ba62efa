' Describes the newly enrolled pregnancy trimester summary report.
Imports WIC.Reporting
Public Class NewlyEnrolledPregnancyTrimesterSummaryReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReportParameters As IReportParameter()

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "rptNewlyEnrolledPregnancyTrimesterSummaryReport.rpt"

    ''' <summary>
    ''' Takes the same detail list type and detail mapping as the detail definition; only the layout
    ''' file and the title differ, so both reports read identical fields.
    ''' </summary>
    Public Sub New(ByVal data As CaseloadMgmt.NewlyEnrolledPregnancyTrimesterDetailListItems, _
                    ByVal reportParameters As IReportParameter())
        MyBase.Name = "Newly Enrolled Pregnancy Trimester Summary"
        MyBase.ReportPath = ReportName
        MyBase.Parameters = reportParameters
        MyBase.Data = data
        MyBase.TTXTableMapping = New NewlyEnrolledPregnancyTrimesterDetailReportMapping
    End Sub
End Class
