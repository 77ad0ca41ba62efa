' Maps eight certification-ineligibility notice fields onto the CertInelibilityNotice_ttx table.
' Each mixed-case name is paired with the same name in upper case, for example Gender with GENDER.
Imports WIC.Reporting

Public Class CertInelibilityNoticeAddressLabelsReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("CertInelibilityNotice_ttx", "CertificationIneligibilityNoticeListItem")

        'Define the schema
        Dim fields(7) As TTXFieldMapping
        ' The upper-case form is always the second name of the pair, so a new field should follow
        ' the same pattern.
        fields(0) = New TTXFieldMapping("Gender", "GENDER")
        fields(1) = New TTXFieldMapping("RaceEthnicity", "RACEETHNICITY")
        fields(2) = New TTXFieldMapping("Income", "INCOME")
        fields(3) = New TTXFieldMapping("ProofOfIncome", "PROOFOFINCOME")
        fields(4) = New TTXFieldMapping("FamilySize", "FAMILYSIZE")
        fields(5) = New TTXFieldMapping("IneligibilityReason", "INELIGIBILITYREASON")
        fields(6) = New TTXFieldMapping("FairHearingOfficerName", "FAIRHEARINGOFFICERNAME")
        fields(7) = New TTXFieldMapping("CertIneligibleDate", "CERTINELIGIBLEDATE")
        TTXFieldMappings = fields


    End Sub
End Class
