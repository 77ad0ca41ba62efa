' Binds the caller's dual participation case items and parameters to a fixed .rpt file through its
' own table mapping type, giving the dual participation report; no subreports are added.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt

Public Class DualParticipationReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition
    Private Shared ReportParameters() As IReportParameter

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\DualParticipation.rpt"

    Public Sub New(ByVal data As WIC.CaseloadMgmt.DualParticipationCasesListItems, _
                       ByVal reportParameters() As WIC.Reporting.IReportParameter)
        Me.Name = "Dual Participation Report"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = data
        Me.TTXTableMapping = New DualParticipationReportMapping()
    End Sub

End Class
