' Builds the settings for the reported participation unduplicated-yearly report. It binds a
' DataSet and parameters to RptParticipationUndup.rpt in the shared Reports folder.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Utilities

Public Class ReportedParticipationUndupYearlyReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportLocation As String
    Private Shared ReportParameters As IReportParameter()

    Shared Sub New()
        Dim b As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ReportLocation = b.Append("..\Reports\").ToString()
    End Sub

    ''' <summary>
    ''' This constructor takes no file name; the report file is fixed below, so only the data and
    ''' parameters vary per call.
    ''' </summary>
    Public Sub New(ByVal Dataset As System.Data.DataSet, ByVal reportParameters As IReportParameter())

        Try
            Dim resourceManager As New WIC.Common.ResourceManager
            Name = "Reported Participation Unduplicated-Yearly Report"
            resourceManager = Nothing
            ReportPath = ReportLocation + "RptParticipationUndup.rpt"

            Parameters = reportParameters
            Data = Dataset

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


End Class
