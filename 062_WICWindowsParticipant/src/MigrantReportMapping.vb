' Builds a ten-pair column map for one report, passing two names to the TTXTableMapping base and
' storing the filled TTXFieldMapping array in TTXFieldMappings.
Imports WIC.Reporting

Public Class MigrantReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        MyBase.New("MigrantEnrollment_TTX", "MigrantReportListItem")

        ' Bound 9 means ten slots, indices 0 to 9.
        Dim lMapping(9) As WIC.Reporting.TTXFieldMapping

        ' Upper-case first names pair with mixed-case second names, and some differ beyond case,
        ' such as PRIORITY to PriorityCode.
        lMapping(0) = New WIC.Reporting.TTXFieldMapping("AGENCYID", "AgencyId")
        lMapping(1) = New WIC.Reporting.TTXFieldMapping("AGENCYNAME", "AgencyName")
        lMapping(2) = New WIC.Reporting.TTXFieldMapping("PRIORITY", "PriorityCode")
        lMapping(3) = New WIC.Reporting.TTXFieldMapping("RACEETHNICITY", "RaceEthencityCode")
        lMapping(4) = New WIC.Reporting.TTXFieldMapping("RACEDESC", "RaceDesc")
        lMapping(5) = New WIC.Reporting.TTXFieldMapping("COUNTPREGNANT", "CountPregnant")
        lMapping(6) = New WIC.Reporting.TTXFieldMapping("COUNTBREASTFED", "CountBreastFed")
        lMapping(7) = New WIC.Reporting.TTXFieldMapping("COUNTNONBREASTFED", "CountNonBreastFed")
        lMapping(8) = New WIC.Reporting.TTXFieldMapping("COUNTINFANTS", "CountInfant")
        lMapping(9) = New WIC.Reporting.TTXFieldMapping("COUNTCHILDREN", "CountChildren")


        Me.TTXFieldMappings = lMapping

    End Sub

End Class
