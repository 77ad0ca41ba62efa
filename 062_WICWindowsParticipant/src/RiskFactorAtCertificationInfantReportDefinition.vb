' Builds the settings for the infant risk-factors-at-certification report. It binds an infant list
' and parameters to RiskFactorAtCertByStatusI.rpt through the infant mapping.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.CaseloadMgmt

Public Class RiskFactorAtCertificationInfantReportDefinition
    Inherits TTXReportDefinition


    Private Shared ReadOnly ReportName As String = String.Concat(System.AppDomain.CurrentDomain.BaseDirectory, "..\Reports\RiskFactorAtCertByStatusI.rpt")
    Private Shared ReportParameters As IReportParameter()

    Public Sub New(ByVal data As RiskFactorAtCertInfantListItems, ByVal reportParameters As IReportParameter())

        Name = "Risk Factors At Certification Infant Report"

        Me.ReportPath = ReportName

        Me.Parameters = reportParameters
        Me.Data = data
        ' The mapping type must match the infant list type passed as Data. A new instance is made
        ' for each definition.
        Me.TTXTableMapping = New RiskFactorAtCertificationInfantReportMapping()

    End Sub
End Class
