' Builds the settings for the child risk-factors-at-certification report. It binds a child list
' and parameters to RiskFactorAtCertByStatusC.rpt through the child mapping.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.CaseloadMgmt

Public Class RiskFactorAtCertificationChildReportDefinition
    Inherits TTXReportDefinition


    Private Shared ReadOnly ReportName As String = String.Concat(System.AppDomain.CurrentDomain.BaseDirectory, "..\Reports\RiskFactorAtCertByStatusC.rpt")
    Private Shared ReportParameters As IReportParameter()

    Public Sub New(ByVal data As RiskFactorAtCertChildListItems, ByVal reportParameters As IReportParameter())

        Name = "Risk Factors At Certification Child Report"

        Me.ReportPath = ReportName

        Me.Parameters = reportParameters
        Me.Data = data
        ' This is the only place the child list type is paired with its mapping class; a new
        ' instance is made for each definition.
        Me.TTXTableMapping = New RiskFactorAtCertificationChildReportMapping()

    End Sub
End Class
