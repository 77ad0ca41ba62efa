' Builds the Annual Training Roster report definition by filling the base class with a layout
' path, the caller's parameter array, the roster items as data and the mapping that turns those
' items into report rows.
Imports WIC.Vendor

Imports WIC.Reporting
Imports System.Text

Public Class AnnualTrainingRosterReportDefinition : Inherits TTXReportDefinition

    ''' <summary>
    ''' Resolved once, when the class is first used; with a base directory of C:\App\bin\ this gives
    ''' C:\App\bin\..\Reports\AnnualRoster.rpt, which resolves to C:\App\Reports\AnnualRoster.rpt.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\AnnualRoster.rpt").ToString
    Private Shared ReadOnly ReportParameters() As IReportParameter = {New ReportParameter("parReportName", "Annual Training Roster")}

    Public Sub New(ByVal AnnualTrainingRosterItems As AnnualTrainingRosterItems, ByVal reportParameters() As IReportParameter)
        Name = "Annual Training Roster"
        ReportPath = ReportName
        Parameters = reportParameters
        Data = AnnualTrainingRosterItems
        TTXTableMapping = New AnnualTrainingRosterReportMappings()
    End Sub

End Class
