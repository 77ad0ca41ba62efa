' Maps the food prescription report to its list item. There are twelve pairs, written in upper
' case on the first side, covering agency, status, prescription item, quantity, participant count,
' percentage, rank and status total.
Imports WIC.Reporting


Public Class FoodPrescriptionReportMapping
    Inherits TTXTableMapping

    Sub New()
        ' The second base argument here ends in ListItems, in the plural, unlike the other
        ' mappings; it is passed as written.
        MyBase.New("FoodPrescriptions_TTX", "FoodPrescriptionReportListItems")

        ' The first strings are all upper case, while the second strings use mixed case.
        ' PRTCPNTCOUNT maps to ParticipantCount, so the two sides are not always a change of case
        ' only.
        TTXFieldMappings = New TTXFieldMapping() _
        {
             New TTXFieldMapping("AGENCYID", "AgencyId"), _
             New TTXFieldMapping("AGENCYNAME", "AgencyName"), _
             New TTXFieldMapping("STATUS", "Status"), _
             New TTXFieldMapping("FOODPRESCRIPTIONTYPEID", "FoodPrescriptionTypeId"), _
             New TTXFieldMapping("PRESCRIPTIONITEMID", "PrescriptionItemId"), _
             New TTXFieldMapping("QUANTITY", "Quantity"), _
             New TTXFieldMapping("PRTCPNTCOUNT", "ParticipantCount"), _
             New TTXFieldMapping("DESCRIPTION", "Description"), _
             New TTXFieldMapping("STATUSORDER", "StatusOrder"), _
             New TTXFieldMapping("PERCENTAGE", "Percentage"), _
             New TTXFieldMapping("RANK", "Rank"), _
             New TTXFieldMapping("TOTALFORSTATUS", "TotalForStatus")}
    End Sub

End Class
