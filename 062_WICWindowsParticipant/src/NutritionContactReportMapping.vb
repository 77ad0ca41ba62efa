' Builds a fourteen-pair column map for one report, passing two names to the TTXTableMapping base
' and storing the filled TTXFieldMapping array in TTXFieldMappings.
Imports WIC.Reporting

Public Class NutritionContactReportMapping        
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        MyBase.New("NutritionEducationContacts_TTX", "NutritionContactReportListItem")

        ' Bound 13 gives fourteen slots, indices 0 to 13.
        Dim lMapping(13) As WIC.Reporting.TTXFieldMapping

        lMapping(0) = New WIC.Reporting.TTXFieldMapping("AgencyID", "AgencyId")
        lMapping(1) = New WIC.Reporting.TTXFieldMapping("ServiceSiteID", "ServiceSiteId")
        lMapping(2) = New WIC.Reporting.TTXFieldMapping("ServiceSiteName", "ServiceSiteName")
        lMapping(3) = New WIC.Reporting.TTXFieldMapping("AgencyName", "AgencyName")
        ' Apart from letter case, the only pair whose names differ: ContactType feeds
        ' EducationContactType.
        lMapping(4) = New WIC.Reporting.TTXFieldMapping("ContactType", "EducationContactType")
        ' Three per-trimester prenatal counts, trimesters 1 to 3 at indices 5 to 7.
        lMapping(5) = New WIC.Reporting.TTXFieldMapping("CountPrenatalWomenTrimester1", "CountPrenatalWomenTrimester1")
        lMapping(6) = New WIC.Reporting.TTXFieldMapping("CountPrenatalWomenTrimester2", "CountPrenatalWomenTrimester2")
        lMapping(7) = New WIC.Reporting.TTXFieldMapping("CountPrenatalWomenTrimester3", "CountPrenatalWomenTrimester3")
        lMapping(8) = New WIC.Reporting.TTXFieldMapping("CountNonBreastfed", "CountNonBreastFed")
        lMapping(9) = New WIC.Reporting.TTXFieldMapping("CountBreastfed", "CountBreastFed")
        lMapping(10) = New WIC.Reporting.TTXFieldMapping("CountInfants", "CountInfants")
        lMapping(11) = New WIC.Reporting.TTXFieldMapping("CountChildren", "CountChildren")
        lMapping(12) = New WIC.Reporting.TTXFieldMapping("CertEndDate", "CertEndDate")
        ' Final slot at index 13, which the bound above must match.
        lMapping(13) = New WIC.Reporting.TTXFieldMapping("SortCode", "SortCode")

        Me.TTXFieldMappings = lMapping

    End Sub

End Class
