' Builds a fixed table mapping for the annual training roster report: two names go to the base
' constructor, and eleven field mappings are assigned right after it.
Imports Wic.Reporting

Public Class AnnualTrainingRosterReportMappings
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("AnnualTrainingRoster_ttx", "AnnualTrainingRosterItem")
        ' Each pair repeats one name for both of its arguments, so a rename on one side only means
        ' changing just that argument of its pair.
        TTXFieldMappings = New TTXFieldMapping() _
            {New TTXFieldMapping("VendorId", "VendorId"), _
        New TTXFieldMapping("AgencyId", "AgencyId"), _
        New TTXFieldMapping("VendorName", "VendorName"), _
        New TTXFieldMapping("PhysicalAddress1", "PhysicalAddress1"), _
        New TTXFieldMapping("PhysicalAddress2", "PhysicalAddress2"), _
        New TTXFieldMapping("PhysicalCity", "PhysicalCity"), _
        New TTXFieldMapping("PhysicalZipCode", "PhysicalZipCode"), _
        New TTXFieldMapping("AgencyName", "AgencyName"), _
        New TTXFieldMapping("StateCode", "StateCode"), _
        New TTXFieldMapping("ServiceSiteId", "ServiceSiteId"), _
        New TTXFieldMapping("ServiceSiteName", "ServiceSiteName") _
        }
    End Sub

End Class
