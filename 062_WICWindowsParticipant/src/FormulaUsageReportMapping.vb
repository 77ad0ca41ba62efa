' Maps the formula usage report to its list item. It uses twenty-one pairs that mix agency and
' service site identity, WIC status, issued and redeemed food instrument figures, the formula
' description, and participant name and address details.
Imports WIC.Reporting


Public Class FormulaUsageReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        ' Visual Basic requires the base constructor call first, so FormulaUsage_TTX and
        ' FormulaUsageListItem are set before the mappings.
        MyBase.New("FormulaUsage_TTX", "FormulaUsageListItem")

        ' Most first strings are upper case, but DistributionItemID and State are not. Several
        ' pairs rename rather than recase: FITYPENUMREDEEMED becomes FITypeRedeemed, ZIP becomes
        ' ZipCode, State becomes StateCode, WICSTATUS becomes WicStatusCode, and
        ' DistributionItemID becomes DistributionId.
        TTXFieldMappings = New TTXFieldMapping() _
        {
                        New TTXFieldMapping("AGENCYID", "AgencyId"), _
                        New TTXFieldMapping("AGENCYNAME", "AgencyName"), _
                        New TTXFieldMapping("SERVICESITEID", "ServiceSiteId"), _
                        New TTXFieldMapping("SERVICESITENAME", "ServiceSiteName"), _
                        New TTXFieldMapping("WICSTATUS", "WicStatusCode"), _
                        New TTXFieldMapping("FOODINSTRUMENTTYPE", "FoodInstrumentType"), _
                        New TTXFieldMapping("FITYPENUMISSUED", "FITypeNumIssued"), _
                        New TTXFieldMapping("FITYPENUMREDEEMED", "FITypeRedeemed"), _
                        New TTXFieldMapping("FIAMOUNTREDEEMED", "FIAmountRedeemed"), _
                        New TTXFieldMapping("PARTICIPANTISSUED", "ParticipantIssued"), _
                        New TTXFieldMapping("FORMULADESCRIPTION", "FormulaDescription"), _
                        New TTXFieldMapping("FIRSTNAME", "FirstName"), _
                        New TTXFieldMapping("LASTNAME", "LastName"), _
                        New TTXFieldMapping("MIDDLEINITIAL", "MiddleInitial"), _
                        New TTXFieldMapping("CITY", "City"), _
                        New TTXFieldMapping("ZIP", "ZipCode"), _
                        New TTXFieldMapping("WICSTATUSDESC", "WicStatusDesc"), _
                        New TTXFieldMapping("DistributionItemID", "DistributionId"), _
                        New TTXFieldMapping("PARTICIPATIONDATE", "ParticipationDate"), _
                        New TTXFieldMapping("ADDRESS", "Address"), _
                        New TTXFieldMapping("State", "StateCode")}
    End Sub

End Class
