' Configures the violation summary report: the shared constructor computes the
' ViolationSummary.rpt path and a one-entry title parameter once, and each instance sets the name,
' the path, the caller's parameters, the summary list items and a new table mapping on the base
' definition.
Imports WIC.Vendor
Imports Wic.Reporting
Imports System.Text

Public Class ViolationSummaryReportDefinition
    Inherits TTXReportDefinition
#Region "Report Constants"

    Shared ReadOnly ReportName As String

    Shared ReadOnly ReportParameters As IReportParameter()

#End Region

#Region "Constructor"

    Shared Sub New()
        Dim loadLocation As New StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportName = loadLocation.Append("..\Reports\ViolationSummary.rpt").ToString()
        ' Holds only parReportName, carrying the report title; the field is ReadOnly, so it can be
        ' assigned only here.
        ReportParameters = New IReportParameter() { _
                New ReportParameter("parReportName", "Violation Summary Report") _
            }
    End Sub

    Public Sub New(ByVal ViolationSummaryListItems As ViolationSummaryListItems, ByVal reportParameters As IReportParameter())

        MyBase.Name = "Violation Summary Report"
        MyBase.ReportPath = ReportName

        MyBase.Parameters = reportParameters
        MyBase.Data = ViolationSummaryListItems
        MyBase.TTXTableMapping = New ViolationSummaryReportMappings

    End Sub

#End Region

End Class
