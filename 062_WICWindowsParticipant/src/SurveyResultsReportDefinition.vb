' Builds the settings for the survey results report by binding a survey results list and
' parameters to rptSurveyResultsReport.rpt through its mapping. The path is computed once for the
' class.
Imports WIC.Common
Imports WIC.Reporting

Public Class SurveyResultsReportDefinition
    Inherits TTXReportDefinition


    Private Shared ReadOnly ReportName As String = String.Concat(System.AppDomain.CurrentDomain.BaseDirectory, "..\Reports\rptSurveyResultsReport.rpt")

    Public Sub New(ByVal surveyResultsListItems As Utilities.SurveyResultsListItems, ByVal reportParameters As IReportParameter())

        Name = "Survey Results"

        Me.ReportPath = ReportName

        Me.Parameters = reportParameters
        Me.Data = surveyResultsListItems
        ' A new mapping is created for each definition so it matches the survey results list type
        ' set as Data.
        Me.TTXTableMapping = New SurveyResultsReportMapping

    End Sub
End Class
