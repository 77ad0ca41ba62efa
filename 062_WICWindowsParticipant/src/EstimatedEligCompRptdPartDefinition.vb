' Defines the estimated eligible versus reported participation report, bound to a DataSet and
' parameters without a table mapping. Its path joins a Reports folder, resolved once in the shared
' constructor, with the fixed RptdParticEstEligible.rpt name.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt

Imports System.Text
Imports WIC.Common


Public Class EstimatedEligCompRptdPartDefinition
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
            Me.Name = "Estimated Eligible Comparison Reported Participation Report"
            rm = Nothing
            Me.ReportPath = ReportLocation & "RptdParticEstEligible.rpt"
            Me.Parameters = reportParameters
            Me.Data = Dataset

        Catch ex As Exception
            ' Any exception from the property setters goes back to the caller.
            Throw ex


        End Try

    End Sub

End Class
