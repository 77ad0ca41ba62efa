' Defines a caseload assigned comparison report that is fed an ADO.NET DataSet rather than list
' items, and no table mapping is set. The caller names the .rpt file, which is appended to a
' Reports folder path computed once in the shared constructor.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt
Imports System.Text

Imports WIC.Common

Public Class CaseloadAssignedCompEnrolledReportDefinition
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
            Me.Name = "Caseload Assigned Comparison - Enrollment"
            rm = Nothing
            ' With reportName "A.rpt" this yields the base directory followed by ..\Reports\A.rpt.
            Me.ReportPath = ReportLocation & reportName
            Me.Parameters = reportParameters
            Me.Data = Dataset

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

End Class
