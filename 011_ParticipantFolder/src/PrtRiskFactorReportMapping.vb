' Maps eight fields of PrtRiskFactor_ttx to same-named members of PrtRiskFactorListItem:
' StateWicId, RiskFactorId, WicStatus, Description, HighRisk, and the certification start,
' effective and end dates. ParticipantSummaryReportDefinition uses it for the PartSummRiskFactor
' subreport over PrtRiskFactorListItems.
Option Strict On
Option Explicit On

Imports WIC.Reporting
Imports WIC.FoodInstruments
Imports WIC.Participant

Public Class PrtRiskFactorReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("PrtRiskFactor_ttx", "PrtRiskFactorListItem")

        TTXFieldMappings = New TTXFieldMapping() _
                           {New TTXFieldMapping("StateWicId", "StateWicId"), _
                            New TTXFieldMapping("RiskFactorId", "RiskFactorId"), _
                            New TTXFieldMapping("WicStatus", "WicStatus"), _
                            New TTXFieldMapping("CertStartDate", "CertStartDate"), _
                            New TTXFieldMapping("CertEffectiveDate", "CertEffectiveDate"), _
                            New TTXFieldMapping("CertEndDate", "CertEndDate"), _
                            New TTXFieldMapping("Description", "Description"), _
                            New TTXFieldMapping("HighRisk", "HighRisk")}
    End Sub

End Class
