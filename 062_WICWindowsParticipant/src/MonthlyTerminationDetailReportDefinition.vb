' Describes a combined report: the detail list feeds the main layout through
' MonthlyTerminationDetailReportMapping, and the summary list feeds an embedded summary
' sub-report.
Imports WIC.Reporting
Public Class MonthlyTerminationDetailReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly SubReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "rptMonthlyTerminationDetailSummaryReport.rpt"
    Public Sub New(ByVal monthlyTerminationDetailListItems As CaseloadMgmt.MonthlyTerminationDetailListItems, _
                    ByVal reportParameters As IReportParameter(), _
                    Optional ByVal bothDetailSummary As Boolean = False, _
                    Optional ByVal monthlyTerminationSummaryListItems As CaseloadMgmt.MonthlyTerminationSummaryListItems = Nothing)
        MyBase.Name = "Monthly Termination Detail and Summary"
        ' The path held in SubReportName is the main layout file,
        ' rptMonthlyTerminationDetailSummaryReport.rpt, not the sub-report.
        MyBase.ReportPath = SubReportName
        MyBase.Parameters = reportParameters
        MyBase.Data = monthlyTerminationDetailListItems  '3426
        MyBase.TTXTableMapping = New MonthlyTerminationDetailReportMapping()

        '3426
        'work around - to combine two subreports into one report
        MyBase.SubReportDefinitions = New SubReportDefinitions()
        Dim subReportDefinition1 As New WIC.Reporting.SubReportDefinition()
        ' The sub-report is addressed by its name inside the main layout; this must match the
        ' embedded sub-report's name exactly. The summary list is passed through as given, so when
        ' the optional argument is omitted the sub-report receives Nothing.
        subReportDefinition1.SubReportName = "rptMonthlyTerminationSummaryReport.rpt"
        subReportDefinition1.Data = monthlyTerminationSummaryListItems
        '3426 - End
        Dim Summarymapping As New MonthlyTerminationSummaryReportMapping
        subReportDefinition1.TTXTableMapping = Summarymapping
        MyBase.SubReportDefinitions.Add(subReportDefinition1)
        'end work around
    End Sub

End Class
