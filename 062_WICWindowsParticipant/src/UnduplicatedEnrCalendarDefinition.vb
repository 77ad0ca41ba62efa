' Describes the unduplicated-enrollment calendar report. The constructor sets Name, builds
' ReportPath from the per-type Reports folder plus a fixed .rpt file name, and passes the caller's
' parameters and DataSet to the inherited Parameters and Data properties.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Utilities

Public Class UnduplicatedEnrCalendarDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportLocation As String
    ''' <summary>
    ''' Inside the constructor, the parameter reportParameters shadows this shared field because VB
    ''' names are case-insensitive.
    ''' </summary>
    Private Shared ReportParameters As IReportParameter()

    Shared Sub New()
        ' Runs once per type. With BaseDirectory C:\App\bin\, report files resolve under
        ' C:\App\bin\..\Reports\, which is C:\App\Reports\.
        Dim b As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ReportLocation = b.Append("..\Reports\").ToString()
    End Sub

    Public Sub New(ByVal Dataset As System.Data.DataSet, ByVal reportParameters As IReportParameter(), ByVal reportName As String)

        Try
            Dim resourceManager As New WIC.Common.ResourceManager
            Name = "UndupEnrollmentCal"
            resourceManager = Nothing
            ReportPath = ReportLocation + "UndupEnrollmentCal.rpt"

            Parameters = reportParameters
            Data = Dataset

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


End Class
