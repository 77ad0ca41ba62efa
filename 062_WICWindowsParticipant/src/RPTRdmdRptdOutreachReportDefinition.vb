' Describes one report for the shared report framework. The constructor sets a fixed display Name,
' points ReportPath at a .rpt file under the Reports folder computed once per type, and passes the
' caller's parameter array and DataSet to the inherited Parameters and Data properties.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Utilities

Public Class RPTRdmdRptdOutreachReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportLocation As String
    ''' <summary>
    ''' Shared by all instances. Inside the constructor the parameter reportParameters shadows this
    ''' field, because VB names are case-insensitive, so Parameters receives the argument.
    ''' </summary>
    Private Shared ReportParameters As IReportParameter()

    ''' <summary>
    ''' Runs once per type. ReportLocation ends with "\", so the report file name is appended
    ''' with no separator.
    ''' </summary>
    Shared Sub New()
        Dim b As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ReportLocation = b.Append("..\Reports\").ToString()
    End Sub

    Public Sub New(ByVal Dataset As System.Data.DataSet, ByVal reportParameters As IReportParameter(), ByVal reportName As String)

        Try
            Dim resourceManager As New WIC.Common.ResourceManager
            Name = "Reported Participation High-Risk Outreach Report"
            resourceManager = Nothing
            ReportPath = ReportLocation + "ReportedPartHIRiskOutReach.rpt"

            Parameters = reportParameters
            Data = Dataset

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


End Class
