' Describes the breastfeeding summary report. The base constructor receives "BFSummaryReport" and
' "BFSummaryListItem", and ten agency, clinic, count and percentage pairs are then published
' through TTXFieldMappings.
Imports WIC.Reporting

Public Class BFSummaryReportMapping
    Inherits TTXTableMapping


    Public Sub New()

        MyBase.New("BFSummaryReport", "BFSummaryListItem")

        Dim fieldMapping() As TTXFieldMapping

        ' Bound 9 means ten slots, 0 to 9.
        ReDim fieldMapping(9)

        fieldMapping(0) = (New TTXFieldMapping("AGENCYID", "AgencyID"))

        fieldMapping(1) = (New TTXFieldMapping("AGENCYNAME", "AgencyName"))

        fieldMapping(2) = (New TTXFieldMapping("CLINICID", "ClinicID"))

        fieldMapping(3) = (New TTXFieldMapping("CLINICNAME", "ClinicName"))

        fieldMapping(4) = (New TTXFieldMapping("TOTALINFANTS", "TotalInfants"))

        ' "TOTALBREASTFEEDING" pairs with "TotalBFInfants"; the two names are not spelled alike.
        fieldMapping(5) = (New TTXFieldMapping("TOTALBREASTFEEDING", "TotalBFInfants"))

        fieldMapping(6) = (New TTXFieldMapping("BFINFANTSPERCENT", "BFInfantsPercent"))

        ' This pair and the next are two separate percentage columns with similar names. Swapping
        ' their first names would put each value under the other's heading.
        fieldMapping(7) = (New TTXFieldMapping("BFINFANTSEXCLUSIVELYBREASTFEDPERCENT", "BFInfantsExclusivelyBreastFedPercent"))

        fieldMapping(8) = (New TTXFieldMapping("INFANTSEXCLUSIVELYBFPERCENT", "InfantsExclusivelyBreastfedPercent"))

        ' The word order differs between the two names ("TotalInfantsExclusivelyBF" vs
        ' "TotalExclusivelyBFInfants"), so both must be kept as written.
        fieldMapping(9) = (New TTXFieldMapping("TotalInfantsExclusivelyBF", "TotalExclusivelyBFInfants"))


        TTXFieldMappings = fieldMapping

    End Sub
End Class
