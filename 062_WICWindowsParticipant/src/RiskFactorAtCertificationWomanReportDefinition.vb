' Builds the settings for the woman risk-factors-at-certification report. It binds a woman list
' and parameters to RiskFactorAtCertByStatusW.rpt through the woman mapping.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.CaseloadMgmt

Public Class RiskFactorAtCertificationWomanReportDefinition
    Inherits TTXReportDefinition


    Private Shared ReadOnly ReportName As String = String.Concat(System.AppDomain.CurrentDomain.BaseDirectory, "..\Reports\RiskFactorAtCertByStatusW.rpt")
    Private Shared ReportParameters As IReportParameter()

    Public Sub New(ByVal data As RiskFactorAtCertWomanListItems, ByVal reportParameters As IReportParameter())

        Name = "Risk Factors At Certification Woman Report"

        Me.ReportPath = ReportName

        Me.Parameters = reportParameters
        Me.Data = data
        ' Pairs the woman list with its own mapping class, just as the child and infant
        ' definitions pair theirs.
        Me.TTXTableMapping = New RiskFactorAtCertificationWomanReportMapping()

    End Sub
End Class
