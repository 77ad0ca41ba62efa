' Builds either the detail or the summary-only version of the breastfeeding supplies issuance
' report from one set of issue items. The flag picks the .rpt file and the name. Only the detail
' path also registers a subreport, which reuses the same items and a fresh mapping of the same
' type, so both report parts read one data source.
Imports WIC.Breastfeeding
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping

Public Class BFSupplyIssueListItemReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\BreastfeedingSupplierIssuance.rpt"
    ''' <summary>
    ''' Used when the flag is False.
    ''' </summary>
    Private Shared ReadOnly SummaryReport As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\BreastfeedingSupplierSummaryOnly.rpt"


    Public Sub New(ByVal bfSupplyIssueListItems As WIC.Breastfeeding.BFSupplyIssueListItems, _
                   ByVal reportParameters() As WIC.Reporting.IReportParameter, ByVal flag As Boolean)

        If flag = True Then
            Me.Name = "Breastfeeding Supplies Issuance - Detail Report"
            Me.ReportPath = ReportName
            Me.Parameters = reportParameters
            Me.Data = bfSupplyIssueListItems
            Me.TTXTableMapping = New BFSupplyIssueListItemReportMapping()
            ' The Else branch never assigns this collection, so only the detail report carries a
            ' subreport.
            Me.SubReportDefinitions = New WIC.Reporting.SubReportDefinitions()
            Dim subReportDefinition As New WIC.Reporting.SubReportDefinition()
            subReportDefinition.SubReportName = "BreastfeedingSupplierSummary"
            subReportDefinition.Data = bfSupplyIssueListItems
            subReportDefinition.TTXTableMapping = New BFSupplyIssueListItemReportMapping()
            Me.SubReportDefinitions.Add(subReportDefinition)
        Else

            Me.Name = "Breastfeeding Supplies Issuance - Summary Report"
            Me.ReportPath = SummaryReport
            Me.Parameters = reportParameters
            Me.Data = bfSupplyIssueListItems
            Me.TTXTableMapping = New BFSupplyIssueListItemReportMapping()
        End If

    End Sub

End Class
