' Binds breastfeeding summary items and caller parameters to the summary .rpt file through a fixed
' name and a dedicated table mapping, all set once in the constructor.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.Breastfeeding

Public Class BFSummaryReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition
    Private Shared ReportParameters() As IReportParameter

    ''' <summary>
    ''' Concatenation with the base directory happens once, when the type is first used.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\BreastfeedingSummary.rpt"

    Public Sub New(ByVal BFSummaryListItems As WIC.Breastfeeding.BFSummaryListItems, _
              ByVal reportParameters() As WIC.Reporting.IReportParameter)

        Me.Name = "Breastfeeding Summary Report"

        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = BFSummaryListItems
        Me.TTXTableMapping = New BFSummaryReportMapping()

    End Sub

End Class
