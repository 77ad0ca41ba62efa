' Maps seven ineligible-member count fields onto Ineligibility_TTX, grouped by agency, clinic, WIC
' category and ineligibility reason.
Imports WIC.Reporting

Public Class IneligibilityReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("Ineligibility_TTX", "IneligibleMemberListItem")

        'Define the schema
        Dim fields(6) As TTXFieldMapping
        fields(0) = New TTXFieldMapping("ClinicName", "ClinicName")
        fields(1) = New TTXFieldMapping("WicCategory", "WicCategory")
        fields(2) = New TTXFieldMapping("Count", "Count")
        fields(3) = New TTXFieldMapping("IneligibilityReason", "IneligibilityReason")
        fields(4) = New TTXFieldMapping("CLINICID", "ClinicId")
        ' NAME is paired with AgencyName, while CLINICID and AGENCYID only change case.
        fields(5) = New TTXFieldMapping("NAME", "AgencyName")
        fields(6) = New TTXFieldMapping("AGENCYID", "AgencyId")
        TTXFieldMappings = fields

    End Sub
End Class
