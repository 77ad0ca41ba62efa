' Maps Description and IsHighRisk of VOCDocumentRiskFactorSubReport_ttx to RiskFactorReference
' members; VOCDocumentReportDefinition feeds it the riskFactorReferences passed in for
' VOCDocRiskFactor.
Option Strict On
Option Explicit On

Imports WIC.Reporting

Public Class RiskFactorSubReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VOCDocumentRiskFactorSubReport_ttx", "RiskFactorReference")
        TTXFieldMappings = New TTXFieldMapping() _
                                    {New TTXFieldMapping("Description", "Description"), _
                                     New TTXFieldMapping("IsHighRisk", "IsHighRisk")}
    End Sub

End Class
