' Sets up the monthly enrollment report from a DataSet and parameters, with no table mapping. The
' shared constructor resolves the Reports folder once, and the instance constructor appends the
' fixed Enrollment.rpt name to it.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt

Imports System.Text
Imports WIC.Common

Public Class EnrollmentMonthlyDefinition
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
            Dim rm As New ResourceManager
            Me.Name = "Enrollment Monthly Report"
            rm = Nothing
            ' For a base directory C:\App\bin\, this gives C:\App\bin\..\Reports\Enrollment.rpt.
            Me.ReportPath = ReportLocation & "Enrollment.rpt"
            Me.Parameters = reportParameters
            Me.Data = Dataset

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


End Class
