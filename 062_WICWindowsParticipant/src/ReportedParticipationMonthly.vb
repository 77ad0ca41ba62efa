' Builds the settings for the reported participation monthly report by binding a DataSet and
' parameters to the fixed file ReportedParticipation.rpt. That file sits in the Reports folder one
' level above the application's base directory.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Utilities

Public Class ReportedParticipationMonthly
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportLocation As String
    Private Shared ReportParameters As IReportParameter()

    ''' <summary>
    ''' The shared constructor fixes ReportLocation once per application domain, before the instance
    ''' constructor first reads it.
    ''' </summary>
    Shared Sub New()
        Dim b As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ReportLocation = b.Append("..\Reports\").ToString()
    End Sub

    Public Sub New(ByVal Dataset As System.Data.DataSet, ByVal reportParameters As IReportParameter(), ByVal reportName As String)

        Try
            Dim resourceManager As New WIC.Common.ResourceManager
            Name = "Reported Participation Monthly Report"
            resourceManager = Nothing
            ReportPath = ReportLocation + "ReportedParticipation.rpt"

            Parameters = reportParameters
            Data = Dataset

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


End Class
