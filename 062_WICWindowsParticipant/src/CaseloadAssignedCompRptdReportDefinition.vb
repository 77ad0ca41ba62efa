' Binds a caller-supplied DataSet and parameters to the caseload assigned comparison report for
' reported participation, setting no table mapping. The .rpt path is the caller's file name
' appended to a Reports folder resolved once by the shared constructor.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt
Imports System.Text


Imports WIC.Common

Public Class CaseloadAssignedCompRptdReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition
    Private Shared ReportParameters() As IReportParameter

    Private Shared ReadOnly ReportLocation As String

    ''' <summary>
    ''' Runs once before first use of the type, the only place this ReadOnly shared path may be
    ''' assigned.
    ''' </summary>
    Shared Sub New()

        Dim sb As New Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportLocation = sb.Append("..\Reports\").ToString

    End Sub

    Public Sub New(ByVal Dataset As DataSet, _
                    ByVal reportParameters() As IReportParameter, ByVal reportName As String)
        Try
            Dim rm As New ResourceManager
            Me.Name = "Caseload Assigned Comparison - Reported Participation"
            rm = Nothing
            Me.ReportPath = ReportLocation & reportName
            Me.Parameters = reportParameters
            Me.Data = Dataset

        Catch ex As Exception
            Throw ex


        End Try
    End Sub


End Class
