' Maps the income eligibility report to its list item. There are twenty pairs: agency, service
' site, race or ethnicity, income type, WIC status, sub-status and priority, each with a
' description pair, followed by six poverty-band columns from 100 up to above 250.
Imports WIC.Reporting


Public Class IncomeEligibilityReportMapping
    Inherits TTXTableMapping

    Sub New()
        ' The base constructor call must come first; the table name IncomeEligibility carries no
        ' _TTX suffix.
        MyBase.New("IncomeEligibility", "IncomeEligibilityListItem")

        ' LocalAgencyID and LocalAgencyDesc map to AgencyId and AgencyDesc, and RaceEthnicDesc
        ' maps to RaceEthenicDesc as written. The poverty bands here are 100, 125, 175, 185, 250
        ' and above 250, not the set used by the guidelines mapping.
        TTXFieldMappings = New TTXFieldMapping() _
        {New TTXFieldMapping("LocalAgencyID", "AgencyId"), _
        New TTXFieldMapping("LocalAgencyDesc", "AgencyDesc"), _
        New TTXFieldMapping("ServiceSiteID", "ServiceSiteId"), _
        New TTXFieldMapping("ServiceSiteDesc", "ServiceSiteDesc"), _
        New TTXFieldMapping("RaceEthnic", "RaceEthnic"), _
        New TTXFieldMapping("RaceEthnicDesc", "RaceEthenicDesc"), _
        New TTXFieldMapping("IncomeType", "IncomeType"), _
        New TTXFieldMapping("IncomeTypeDesc", "IncomeTypeDesc"), _
        New TTXFieldMapping("WICStatus", "WicStatus"), _
        New TTXFieldMapping("WICStatusDesc", "WicStatusDesc"), _
        New TTXFieldMapping("WICSubStatus", "WicSubStatus"), _
        New TTXFieldMapping("WICSubStatusDesc", "WicSubStatusDesc"), _
        New TTXFieldMapping("Priority", "Priority"), _
        New TTXFieldMapping("PriorityDesc", "PriorityDesc"), _
        New TTXFieldMapping("Poverty100", "Poverty100"), _
        New TTXFieldMapping("Poverty125", "Poverty125"), _
        New TTXFieldMapping("Poverty175", "Poverty175"), _
        New TTXFieldMapping("Poverty185", "Poverty185"), _
        New TTXFieldMapping("Poverty250", "Poverty250"), _
        New TTXFieldMapping("PovertyAbove250", "PovertyAbove250")}
    End Sub

End Class
