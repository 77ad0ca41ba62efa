' Fills eight identical-name pairs, from participant and site identifiers through the prescription
' end date and formula type, after the base call.
Imports WIC.Reporting

Public Class SpecialFormulaRxExpirationReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("SpecialFormulaRxExpiration_ttx", "SpecialFormulaRxExpirationListItem")
        ' Bound 7 makes eight slots, indexes 0 to 7, and each one is assigned below.
        TTXFieldMappings = New TTXFieldMapping(7) {}
        TTXFieldMappings(0) = New TTXFieldMapping("StateWicId", "StateWicId")
        TTXFieldMappings(1) = New TTXFieldMapping("AgencyId", "AgencyId")
        TTXFieldMappings(2) = New TTXFieldMapping("AgencyName", "AgencyName")
        TTXFieldMappings(3) = New TTXFieldMapping("ServiceSiteId", "ServiceSiteId")
        TTXFieldMappings(4) = New TTXFieldMapping("ServiceSiteName", "ServiceSiteName")
        TTXFieldMappings(5) = New TTXFieldMapping("ParticipantName", "ParticipantName")
        TTXFieldMappings(6) = New TTXFieldMapping("PrescriptionEndDate", "PrescriptionEndDate")
        TTXFieldMappings(7) = New TTXFieldMapping("TypeOfFormula", "TypeOfFormula")
    End Sub

End Class
