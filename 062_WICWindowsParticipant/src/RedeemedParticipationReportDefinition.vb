' Builds the settings for the redeemed participation priority summary report from a DataSet and
' parameter array. Unlike its fixed-file siblings, it takes the .rpt file name from the caller.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Utilities

Public Class RedeemedParticipationReportDefinition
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
            Name = "Redeemed Participation Priority Summary Report"
            resourceManager = Nothing
            ' reportName is appended to the Reports folder as is, so it must be a bare file name.
            ' For example, "X.rpt" becomes BaseDirectory\..\Reports\X.rpt.
            ReportPath = ReportLocation + reportName

            Parameters = reportParameters
            Data = Dataset

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


End Class
