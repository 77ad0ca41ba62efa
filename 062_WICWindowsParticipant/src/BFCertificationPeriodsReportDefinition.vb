' Defines the breastfeeding certification periods report by copying the caller's period items and
' parameters into the inherited report settings, along with a fixed name, .rpt path and table
' mapping.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt

Public Class BFCertificationPeriodsReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition
    Private Shared ReportParameters() As IReportParameter

    ''' <summary>
    ''' Built once per application domain; the ..\ segment moves up from the base directory.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\BFCertificationPeriods.rpt"

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New(ByVal data As WIC.CaseloadMgmt.BFCertificationPeriodsListItems, _
                   ByVal reportParameters() As WIC.Reporting.IReportParameter)
        Me.Name = "Breastfeeding Certification Periods Report"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = data
        Me.TTXTableMapping = New BFCertificationPeriodsReportMapping()
    End Sub

End Class
