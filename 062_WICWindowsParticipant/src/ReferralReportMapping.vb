' Passes two base names and fills eleven name pairs. Every pair uses one name on both sides.
Imports WIC.Reporting

Public Class ReferralReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("ReferralContact_ttx", "ReferralContactReportListItem")
        ' Bound 10 allocates eleven slots, indexes 0 to 10. Adding a pair means raising the bound
        ' to 11 before assigning index 11.
        TTXFieldMappings = New TTXFieldMapping(10) {}
        TTXFieldMappings(0) = New TTXFieldMapping("StateWicId", "StateWicId")
        TTXFieldMappings(1) = New TTXFieldMapping("ReferralDate", "ReferralDate")
        TTXFieldMappings(2) = New TTXFieldMapping("AgencyId", "AgencyId")
        TTXFieldMappings(3) = New TTXFieldMapping("AgencyName", "AgencyName")
        TTXFieldMappings(4) = New TTXFieldMapping("ServiceSiteId", "ServiceSiteId")
        ' Slots 5 to 9 hold StateLocal, ProgramId, StateProgram, ClinicProgram and AgencyProgram,
        ' each paired with itself.
        TTXFieldMappings(5) = New TTXFieldMapping("StateLocal", "StateLocal")
        TTXFieldMappings(6) = New TTXFieldMapping("ProgramId", "ProgramId")
        TTXFieldMappings(7) = New TTXFieldMapping("StateProgram", "StateProgram")
        TTXFieldMappings(8) = New TTXFieldMapping("ClinicProgram", "ClinicProgram")
        TTXFieldMappings(9) = New TTXFieldMapping("AgencyProgram", "AgencyProgram")
        TTXFieldMappings(10) = New TTXFieldMapping("ServiceSiteName", "ServiceSiteName")
    End Sub

End Class
