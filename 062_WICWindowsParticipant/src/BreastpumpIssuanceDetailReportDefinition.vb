' Chooses between the breastpump issuance detail and summary-only reports from a Boolean flag,
' feeding both the same issue items. On True it also attaches the BreastpumpSummary subreport,
' bound to the same items through its own mapping instance; on False only the summary-only file is
' used. The aliases at the top shorten the subreport collection and breastfeeding namespace names.
Imports WICReports = WIC.Reporting.SubReportDefinitions
Imports WICBreastfeeding = WIC.Breastfeeding

Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping

Public Class BreastPumpIssuanceDetailReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\BreastpumpIssuance.rpt"
    Private Shared ReadOnly SummaryReport As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\BreastpumpSummaryOnly.rpt"

    Public Sub New(ByVal breastpumpIssueListItems As WICBreastfeeding.BreastpumpIssueListItems, _
                   ByVal reportParameters() As IReportParameter, ByVal flag As Boolean)

        If flag = True Then
            Me.Name = "Breastpump Issuance - Detail Report"
            Me.ReportPath = ReportName
            Me.Parameters = reportParameters
            Me.Data = breastpumpIssueListItems
            Me.TTXTableMapping = New BreastPumpIssuanceDetailReportMapping()
            ' WICReports is the import alias for WIC.Reporting.SubReportDefinitions, so this
            ' creates an empty subreport collection.
            Me.SubReportDefinitions = New WICReports()
            Dim subReportDefinition As New WIC.Reporting.SubReportDefinition()
            subReportDefinition.SubReportName = "BreastpumpSummary"
            subReportDefinition.Data = breastpumpIssueListItems
            subReportDefinition.TTXTableMapping = New BreastPumpIssuanceDetailReportMapping()
            Me.SubReportDefinitions.Add(subReportDefinition)
        Else
            Me.Name = "Breastpump Issuance - Summary Report"
            Me.ReportPath = SummaryReport
            Me.Parameters = reportParameters
            Me.Data = breastpumpIssueListItems
            Me.TTXTableMapping = New BreastPumpIssuanceDetailReportMapping()
        End If

    End Sub


End Class
