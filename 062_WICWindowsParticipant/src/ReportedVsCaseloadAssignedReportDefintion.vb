' Builds the settings for the report comparing reported participation with assigned caseload, from
' one list of items. The same items feed both the main report, through the
' "RptdVsCaseloadAssigned" table mapping, and one subreport, "AECA-StateTotals", through a second
' mapping instance named "RptdVsCaseloadAssigned_TTX". The main and subreport therefore show the
' same rows, each under the table name that its part of the .rpt file expects.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.CaseloadMgmt

Public Class ReportedVsCaseloadAssignedReportDefintion
    Inherits TTXReportDefinition

    ''' <summary>
    ''' The full path is built once, when the class is first used, from the application base
    ''' directory plus a relative Reports path.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = String.Concat(System.AppDomain.CurrentDomain.BaseDirectory, "..\Reports\rptRptdVsCaseloadAssignedReport.rpt")

    Public Sub New(ByVal reportedVsCaseloadAssignedItems As ReportedVsCaseloadAssignedListItems, ByVal reportParameters As IReportParameter())

        Dim tableMapping As New TTXTableMapping, subReportDefinition1 As SubReportDefinition, subReportTableMapping1 As New TTXTableMapping

        Me.Name = "Reported Participation Versus Caseload Assigned"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = reportedVsCaseloadAssignedItems

        ' The mapping created in the declaration is replaced here by the report-specific mapping
        ' type.
        tableMapping = New ReportedVsCaseloadAssignedReportMapping
        tableMapping.TTXTableName = "RptdVsCaseloadAssigned"
        Me.TTXTableMapping = tableMapping

        ' A new collection is made on every construction, so the single subreport below is the
        ' only entry.
        Me.SubReportDefinitions = New SubReportDefinitions()

        subReportDefinition1 = New SubReportDefinition()
        subReportDefinition1.Data = reportedVsCaseloadAssignedItems
        subReportDefinition1.SubReportName = "AECA-StateTotals"
        ' Each part gets its own mapping instance, so setting TTXTableName on one leaves the
        ' other's name unchanged.
        subReportTableMapping1 = New ReportedVsCaseloadAssignedReportMapping
        subReportTableMapping1.TTXTableName = "RptdVsCaseloadAssigned_TTX"
        subReportDefinition1.TTXTableMapping = subReportTableMapping1
        Me.SubReportDefinitions.Add(subReportDefinition1)

    End Sub

End Class
