' Builds the settings for the redeemed participation unduplicated-yearly report by filling the
' inherited name, report file path, parameters and data from the constructor arguments. The report
' file is always RdmdParticipationUndup.rpt, found in a Reports folder that is computed once for
' the class.
Imports Wic.Common
Imports Wic.Reporting

Public Class RdmdParticipationUnduplicatedYearlyReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportLocation As String
    Private Shared ReportParameters As IReportParameter()

    ''' <summary>
    ''' Runs once, before the class is first used. A base directory of C:\App\bin\ gives
    ''' C:\App\bin\..\Reports\, which Windows resolves to C:\App\Reports\.
    ''' </summary>
    Shared Sub New()
        Dim b As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ReportLocation = b.Append("..\Reports\").ToString()
    End Sub

    Public Sub New(ByVal Dataset As System.Data.DataSet, ByVal reportParameters As IReportParameter(), ByVal reportName As String)

        Try
            Dim resourceManager As New WIC.Common.ResourceManager
            Name = "Redeemed Participation Unduplicated-Yearly Report"
            resourceManager = Nothing
            ReportPath = ReportLocation + "RdmdParticipationUndup.rpt"

            Parameters = reportParameters
            Data = Dataset

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
