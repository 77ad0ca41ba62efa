' Builds a twenty-eight-pair column map for one report, passing two names to the TTXTableMapping
' base and storing the filled TTXFieldMapping array in TTXFieldMappings; every name is used on
' both sides.
Imports WIC.Reporting

Public Class StatewideEducationSummaryReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        ' The second name matches the one passed by StatewideEducationContactReportMapping.
        MyBase.New("StatewideEducationSummary_TTX", "StatewideEducationContactsListItem")

        ' Bound 27 gives twenty-eight slots: four identifying fields, twelve counts and twelve
        ' percents.
        Dim lMapping(27) As WIC.Reporting.TTXFieldMapping

        lMapping(0) = New WIC.Reporting.TTXFieldMapping("AgencyID", "AgencyId")
        lMapping(1) = New WIC.Reporting.TTXFieldMapping("ServiceSiteID", "ServiceSiteId")
        lMapping(2) = New WIC.Reporting.TTXFieldMapping("ServiceSiteName", "ServiceSiteName")
        lMapping(3) = New WIC.Reporting.TTXFieldMapping("AgencyName", "AgencyName")
        ' Totals come first, compliant then non-compliant, before the five-way breakdowns.
        lMapping(4) = New WIC.Reporting.TTXFieldMapping("TotalCompCount", "TotalCompCount")
        lMapping(5) = New WIC.Reporting.TTXFieldMapping("TotalNonCompCount", "TotalNonCompCount")
        ' Compliant counts run pregnant, breastfeeding, non-breastfeeding, infant and child at
        ' indices 6 to 10.
        lMapping(6) = New WIC.Reporting.TTXFieldMapping("CompPregnantCount", "CompPregnantCount")
        lMapping(7) = New WIC.Reporting.TTXFieldMapping("CompBreastfeedingCount", "CompBreastfeedingCount")
        lMapping(8) = New WIC.Reporting.TTXFieldMapping("CompNonBreastfeedingCount", "CompNonBreastfeedingCount")
        lMapping(9) = New WIC.Reporting.TTXFieldMapping("CompInfantCount", "CompInfantCount")
      lMapping(10) = New WIC.Reporting.TTXFieldMapping("CompChildCount", "CompChildCount")
      ' Non-compliant counts repeat that order at indices 11 to 15.
      lMapping(11) = New WIC.Reporting.TTXFieldMapping("NonCompPregnantCount", "NonCompPregnantCount")
      lMapping(12) = New WIC.Reporting.TTXFieldMapping("NonCompBreastfeedingCount", "NonCompBreastfeedingCount")
      lMapping(13) = New WIC.Reporting.TTXFieldMapping("NonCompNonBreastfeedingCount", "NonCompNonBreastfeedingCount")
      lMapping(14) = New WIC.Reporting.TTXFieldMapping("NonCompInfantCount", "NonCompInfantCount")
      lMapping(15) = New WIC.Reporting.TTXFieldMapping("NonCompChildCount", "NonCompChildCount")
      ' The percent block mirrors the count block exactly twelve slots later, so TotalCompCount at
      ' 4 pairs with TotalCompPercent at 16, and NonCompChildCount at 15 with NonCompChildPercent
      ' at 27.
      lMapping(16) = New WIC.Reporting.TTXFieldMapping("TotalCompPercent", "TotalCompPercent")
      lMapping(17) = New WIC.Reporting.TTXFieldMapping("TotalNonCompPercent", "TotalNonCompPercent")
      ' Compliant percents at indices 18 to 22, in the same five-way order as the counts.
      lMapping(18) = New WIC.Reporting.TTXFieldMapping("CompPregnantPercent", "CompPregnantPercent")
        lMapping(19) = New WIC.Reporting.TTXFieldMapping("CompBreastfeedingPercent", "CompBreastfeedingPercent")
        lMapping(20) = New WIC.Reporting.TTXFieldMapping("CompNonBreastfeedingPercent", "CompNonBreastfeedingPercent")
      lMapping(21) = New WIC.Reporting.TTXFieldMapping("CompInfantPercent", "CompInfantPercent")
      lMapping(22) = New WIC.Reporting.TTXFieldMapping("CompChildPercent", "CompChildPercent")
        ' Non-compliant percents at indices 23 to 27 close the array, and the last index must
        ' match the bound.
        lMapping(23) = New WIC.Reporting.TTXFieldMapping("NonCompPregnantPercent", "NonCompPregnantPercent")
        lMapping(24) = New WIC.Reporting.TTXFieldMapping("NonCompBreastfeedingPercent", "NonCompBreastfeedingPercent")
        lMapping(25) = New WIC.Reporting.TTXFieldMapping("NonCompNonBreastfeedingPercent", "NonCompNonBreastfeedingPercent")
        lMapping(26) = New WIC.Reporting.TTXFieldMapping("NonCompInfantPercent", "NonCompInfantPercent")
      lMapping(27) = New WIC.Reporting.TTXFieldMapping("NonCompChildPercent", "NonCompChildPercent")

        Me.TTXFieldMappings = lMapping

    End Sub

End Class
