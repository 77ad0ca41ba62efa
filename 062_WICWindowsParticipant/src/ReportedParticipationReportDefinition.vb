' Builds the settings for the reported participation report, taking the .rpt file name, the
' parameter array and the DataSet from the caller. The title stays the same whichever file is
' named.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Utilities

Public Class ReportedParticipationReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportLocation As String
    Private Shared ReportParameters As IReportParameter()

    Shared Sub New()
        Dim b As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ReportLocation = b.Append("..\Reports\").ToString()
    End Sub

    Public Sub New(ByVal Dataset As System.Data.DataSet, ByVal reportParameters As IReportParameter(), ByVal reportName As String)

        Try
            Dim resourceManager As New WIC.Common.ResourceManager
            Name = "Reported Participation Report"
            resourceManager = Nothing
            ' The folder already ends in a backslash, so reportName must not start with one. For
            ' example, "A.rpt" gives ...\Reports\A.rpt.
            ReportPath = ReportLocation + reportName

            Parameters = reportParameters
            Data = Dataset

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


End Class
