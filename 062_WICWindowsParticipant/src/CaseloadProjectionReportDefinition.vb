' Sets up the caseload projection report from a DataSet and parameters. The caller's file name is
' appended to a shared Reports folder path, and no table mapping is assigned.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt

Imports System.Text
Imports WIC.Common

Public Class CaseloadProjectionReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition
    Private Shared ReportParameters() As IReportParameter

    Private Shared ReadOnly ReportLocation As String

    Shared Sub New()

        Dim sb As New Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportLocation = sb.Append("..\Reports\").ToString

    End Sub

    Public Sub New(ByVal Dataset As DataSet, _
                    ByVal reportParameters() As IReportParameter, ByVal reportName As String)

        Try
            Me.Name = "Caseload Management Projection System Report"
            Me.ReportPath = ReportLocation & reportName
            Me.Parameters = reportParameters
            Me.Data = Dataset

        Catch ex As Exception
            ' Exceptions raised while setting the properties propagate to the caller.
            Throw ex
        End Try

    End Sub

End Class
