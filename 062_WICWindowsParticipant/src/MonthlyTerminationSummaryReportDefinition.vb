' Describes the monthly termination summary report in two forms. When the flag is set, a combined
' layout takes the summary list as main data and embeds a detail sub-report with the detail list.
' Otherwise the plain summary layout is used on its own with no sub-reports.
Imports WIC.Reporting
Public Class MonthlyTerminationSummaryReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "rptMonthlyTerminationSummaryReport.rpt"
    Private Shared ReadOnly SubReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "rptMonthlyTerminationSummaryDetailReport.rpt"
    Public Sub New(ByVal monthlyTerminationSummaryListItems As CaseloadMgmt.MonthlyTerminationSummaryListItems, _
                    ByVal reportParameters As IReportParameter(), _
                    Optional ByVal bothSummaryDetail As Boolean = False, _
                    Optional ByVal monthlyTerminationDetailListItems As CaseloadMgmt.MonthlyTerminationDetailListItems = Nothing)
        ' With the flag set, the path comes from SubReportName (the combined summary-and-detail
        ' layout), not ReportName.
        If bothSummaryDetail Then
            MyBase.Name = "Monthly Termination Summary and Detail"
            MyBase.ReportPath = SubReportName
            MyBase.Parameters = reportParameters
            MyBase.Data = monthlyTerminationSummaryListItems  '3426
            MyBase.TTXTableMapping = New MonthlyTerminationSummaryReportMapping()

            '3426
            'work around - to combine two subreports into one report
            MyBase.SubReportDefinitions = New SubReportDefinitions()
            Dim subReportDefinition1 As New WIC.Reporting.SubReportDefinition()
            subReportDefinition1.SubReportName = "rptMonthlyTerminationDetailReport.rpt"
            ' The detail list is handed over as given; if the caller sets the flag but omits the
            ' detail list, the sub-report's data is Nothing.
            subReportDefinition1.Data = monthlyTerminationDetailListItems
            '3426 - End
            Dim Detailmapping As New MonthlyTerminationDetailReportMapping
            subReportDefinition1.TTXTableMapping = Detailmapping
            MyBase.SubReportDefinitions.Add(subReportDefinition1)
            'end work around
        Else
            ' This form creates no SubReportDefinitions collection, so only the single summary
            ' table is bound.
            MyBase.Name = "Monthly Termination Summary"
            MyBase.ReportPath = ReportName
            MyBase.Parameters = reportParameters
            MyBase.Data = monthlyTerminationSummaryListItems
            MyBase.TTXTableMapping = New MonthlyTerminationSummaryReportMapping
        End If

    End Sub

End Class
