' Describes the minority health disparity survey report, fed directly from a DataSet with no table
' mapping, and the caller names which layout file to load.
Imports WIC.Reporting
Imports System.Text
Imports WIC.Common
Public Class MinorityHealthSurveyReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportLocation As String
    Private Shared ReportParameters As IReportParameter()

    ''' <summary>
    ''' Runs once per process, leaving a folder path that ends in a backslash, so the file name can
    ''' be appended directly.
    ''' </summary>
    Shared Sub New()
        Dim MyDomain As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportLocation = MyDomain.Append("..\Reports\").ToString
    End Sub

    Public Sub New(ByVal Dataset As DataSet, _
                    ByVal reportParameters As IReportParameter(), ByVal reportName As String)

        Try

            MyBase.Name = "Minority Health Disparity Survey"
            ' A caller passing e.g. Survey.rpt gets BaseDirectory\..\Reports\Survey.rpt; the file
            ' must exist there.
            MyBase.ReportPath = ReportLocation + reportName
            MyBase.Parameters = reportParameters
            MyBase.Data = Dataset

        Catch ex As Exception

            Throw ex

        End Try

    End Sub
End Class
