' Builds the food instrument redemption report with one FIRedemptionAgencyTotals subreport. The
' main report and the subreport read the same redemption items, each through its own new mapping
' instance of the same type, so both parts draw on one set of items.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt
Public Class FIRedemptionReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    ''' <summary>
    ''' Resolved once relative to the base directory.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\rptFoodInstrumentRedemptionReport.rpt"

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="foodInstrumentRedemptionListItems">The Food Instrument Redemption list </param>
    ''' <param name="reportParameters">Report parameters</param>
    Public Sub New(ByVal foodInstrumentRedemptionListItems As WIC.CaseloadMgmt.FIRedemptionListItems, _
                   ByVal reportParameters() As WIC.Reporting.IReportParameter)

        Me.Name = "Food Instrument Redemption Report"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = foodInstrumentRedemptionListItems
        Me.TTXTableMapping = New FIRedemptionReportMapping()
        ' Created here and given exactly one subreport definition below.
        Me.SubReportDefinitions = New WIC.Reporting.SubReportDefinitions()
        Dim subReportDefinition As New WIC.Reporting.SubReportDefinition()
        subReportDefinition.SubReportName = "FIRedemptionAgencyTotals"
        subReportDefinition.Data = foodInstrumentRedemptionListItems
        subReportDefinition.TTXTableMapping = New FIRedemptionReportMapping()
        Me.SubReportDefinitions.Add(subReportDefinition)
    End Sub

End Class
