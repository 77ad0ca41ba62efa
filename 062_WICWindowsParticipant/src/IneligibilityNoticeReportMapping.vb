' Maps twenty-three ineligibility notice fields onto IneligibilityNotice_TTX, each pair using one
' name on both sides. They cover the member's name, mailing address and telephone, demographic and
' income details, the ineligibility date and reason, the fair hearing officer, and the agency's
' own address and telephone.
Imports WIC.Reporting

Public Class IneligibilityNoticeReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("IneligibilityNotice_TTX", "IneligibilityNotice")
        Dim fields(22) As TTXFieldMapping
        fields(0) = New TTXFieldMapping("FirstName", "FirstName")
        fields(1) = New TTXFieldMapping("LastName", "LastName")
        fields(2) = New TTXFieldMapping("AgencyName", "AgencyName")
        fields(3) = New TTXFieldMapping("MiddleInitial", "MiddleInitial")
        fields(4) = New TTXFieldMapping("MailAddress", "MailAddress")
        fields(5) = New TTXFieldMapping("MailCity", "MailCity")
        fields(6) = New TTXFieldMapping("MailState", "MailState")
        fields(7) = New TTXFieldMapping("MailZip", "MailZip")
        fields(8) = New TTXFieldMapping("Telephone", "Telephone")
        fields(9) = New TTXFieldMapping("StateWicId", "StateWicId")
        fields(10) = New TTXFieldMapping("Gender", "Gender")
        fields(11) = New TTXFieldMapping("Race", "Race")
        fields(12) = New TTXFieldMapping("IncomeAmount", "IncomeAmount")
        fields(13) = New TTXFieldMapping("HouseholdSize", "HouseholdSize")
        fields(14) = New TTXFieldMapping("ProofOfIncome", "ProofOfIncome")
        ' IneligilibityDate and IneligilibityReason are spelled this way on both sides, so
        ' correcting the spelling on one side alone would break the pair.
        fields(15) = New TTXFieldMapping("IneligilibityDate", "IneligilibityDate")
        fields(16) = New TTXFieldMapping("IneligilibityReason", "IneligilibityReason")
        fields(17) = New TTXFieldMapping("FairHearingOfficerName", "FairHearingOfficerName")
        fields(18) = New TTXFieldMapping("AgencyAddress", "AgencyAddress")
        fields(19) = New TTXFieldMapping("AgencyCity", "AgencyCity")
        fields(20) = New TTXFieldMapping("AgencyZip", "AgencyZip")
        fields(21) = New TTXFieldMapping("AgencyTelephone", "AgencyTelephone")
        ' AgencyState sits last at slot 22, after AgencyTelephone. A new field needs the bound
        ' raised to 23 and an assignment to slot 23.
        fields(22) = New TTXFieldMapping("AgencyState", "AgencyState")
        TTXFieldMappings = fields

    End Sub
End Class
