' Describes the newly enrolled pregnancy trimester detail report, binding the detail list items
' through NewlyEnrolledPregnancyTrimesterDetailReportMapping to its layout file with the caller's
' parameters.
Imports WIC.Reporting
Public Class NewlyEnrolledPregnancyTrimesterDetailReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReportParameters As IReportParameter()

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "rptNewlyEnrolledPregnancyTrimesterDetailReport.rpt"

    Public Sub New(ByVal data As CaseloadMgmt.NewlyEnrolledPregnancyTrimesterDetailListItems, _
                    ByVal reportParameters As IReportParameter())
        MyBase.Name = "Newly Enrolled Pregnancy Trimester Detail"
        MyBase.ReportPath = ReportName
        MyBase.Parameters = reportParameters
        MyBase.Data = data
        MyBase.TTXTableMapping = New NewlyEnrolledPregnancyTrimesterDetailReportMapping
    End Sub
End Class
