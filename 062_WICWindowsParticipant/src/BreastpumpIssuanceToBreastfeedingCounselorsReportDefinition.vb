' Defines the breastpump issuance to counselors report, whose constructor adds exactly one
' subreport. The main report and the BreastpumpIssuanceCounselorsSummary subreport both read the
' same counselor issue items. Each reads them through its own new mapping instance of the same
' type, so both parts draw on one data set.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.Breastfeeding

Public Class BreastpumpIssuanceToBreastfeedingCounselorsReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\BreastpumpIssuanceCounselors.rpt"

    Public Sub New(ByVal breastpumpIssueToBFCounselorsListItems As WIC.Breastfeeding.BreastpumpIssueToBFCounselorsListItems, _
                   ByVal reportParameters() As WIC.Reporting.IReportParameter)

        Me.Name = "Breastpump Issuance to Breastfeeding Counselors Report"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = breastpumpIssueToBFCounselorsListItems
        Me.TTXTableMapping = New BreastpumpIssuanceToBreastfeedingCounselorsReportMapping()
        Me.SubReportDefinitions = New WIC.Reporting.SubReportDefinitions()
        Dim subReportDefinition As New WIC.Reporting.SubReportDefinition()
        subReportDefinition.SubReportName = "BreastpumpIssuanceCounselorsSummary"
        subReportDefinition.Data = breastpumpIssueToBFCounselorsListItems
        subReportDefinition.TTXTableMapping = New BreastpumpIssuanceToBreastfeedingCounselorsReportMapping()
        ' Added after its data and mapping are set, so the collection holds a complete definition.
        Me.SubReportDefinitions.Add(subReportDefinition)
    End Sub

End Class
