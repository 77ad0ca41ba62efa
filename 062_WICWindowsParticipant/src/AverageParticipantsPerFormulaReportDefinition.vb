' Sets up one TTX-based report. The constructor stores a fixed display name, the .rpt path, the
' caller's parameters and formula items, and a mapping that ties those items to the report's
' table.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.FoodInstruments


Public Class AverageParticipantsPerFormulaReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition
    Private Shared ReportParameters() As IReportParameter

    ''' <summary>
    ''' Resolves to a Reports folder beside the application base directory.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\AverageParticipantsPerFormula.rpt"


    Public Sub New(ByVal data As WIC.FoodInstruments.AverageParticipantsPerFormulaItems, _
                   ByVal reportParameters() As WIC.Reporting.IReportParameter)
        Me.Name = "Average Participants Per Formula Type Report"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = data
        Me.TTXTableMapping = New AverageParticipantsPerFormulasReportMapping()

    End Sub
End Class
