' Describes the participation by priority, category and ethnicity report, handing a DataSet with
' no table mapping to a fixed layout file.
Imports WIC.Reporting
Imports System.Text
Public Class ParticipationByCategoryPriorityEthnicityReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportLocation As String
    Private Shared ReportParameters As IReportParameter()

    ''' <summary>
    ''' Runs once per process, leaving a folder path ending in a backslash, ready for the file name
    ''' to be appended.
    ''' </summary>
    Shared Sub New()
        Dim MyDomain As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportLocation = MyDomain.Append("..\Reports\").ToString
    End Sub

    Public Sub New(ByVal data As DataSet, _
                    ByVal reportParameters As IReportParameter(), ByVal reportName As String)

        Try

            Dim resourceManager As New WIC.Common.ResourceManager
            MyBase.Name = "Participation by Priority/Category/Ethnicity Group Report"

            resourceManager = Nothing
            ' The layout file is fixed here, so the report always loads
            ' ParticipationByPriorityCategory.rpt from the Reports folder.
            MyBase.ReportPath = ReportLocation + "ParticipationByPriorityCategory.rpt"
            MyBase.Parameters = reportParameters
            MyBase.Data = data

        Catch ex As Exception

            Throw ex

        End Try

    End Sub
End Class
