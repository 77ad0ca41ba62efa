' Describes the non-participation reason by category report, binding the reason list items through
' NonParticipationReasonReportMapping to rptNonParticipationReasonReport.rpt with the caller's
' parameters.
Imports WIC.Reporting
Public Class NonParticipationReasonReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReportParameters As IReportParameter()

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "rptNonParticipationReasonReport.rpt"

    Public Sub New(ByVal data As CaseloadMgmt.NonParticipationReasonListItems, _
                    ByVal reportParameters As IReportParameter())
        MyBase.Name = "Non-Participation Reason By Category"
        MyBase.ReportPath = ReportName
        MyBase.Parameters = reportParameters
        MyBase.Data = data
        MyBase.TTXTableMapping = New NonParticipationReasonReportMapping
    End Sub
End Class
