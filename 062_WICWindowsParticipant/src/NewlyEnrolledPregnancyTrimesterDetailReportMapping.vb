' Builds a sixteen-pair column map for one report, passing two names to the TTXTableMapping base
' and storing the filled TTXFieldMapping array in TTXFieldMappings.
Imports WIC.Reporting

Public Class NewlyEnrolledPregnancyTrimesterDetailReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        MyBase.New("NewPregWomenByTrimester_ttx", "NewlyEnrolledPregnancyTrimesterDetailListItems")

        ' Bound 15 gives sixteen slots: four identifying fields and twelve trimester fields.
        Dim lMapping(15) As WIC.Reporting.TTXFieldMapping

        lMapping(0) = New WIC.Reporting.TTXFieldMapping("AgencyId", "AgencyId")
        lMapping(1) = New WIC.Reporting.TTXFieldMapping("AgencyName", "AgencyName")
        lMapping(2) = New WIC.Reporting.TTXFieldMapping("RaceCode", "RaceCode")
        lMapping(3) = New WIC.Reporting.TTXFieldMapping("RaceName", "RaceName")
        ' The twelve trimester fields form a grid of three trimester digits by four suffixes 1, 2,
        ' 3 and N, filled in order, so Trimester11 sits at index 4 and Trimester3N at index 15;
        ' each name is used on both sides.
        lMapping(4) = New WIC.Reporting.TTXFieldMapping("Trimester11", "Trimester11")
        lMapping(5) = New WIC.Reporting.TTXFieldMapping("Trimester12", "Trimester12")
        lMapping(6) = New WIC.Reporting.TTXFieldMapping("Trimester13", "Trimester13")
        lMapping(7) = New WIC.Reporting.TTXFieldMapping("Trimester1N", "Trimester1N")
        lMapping(8) = New WIC.Reporting.TTXFieldMapping("Trimester21", "Trimester21")
        lMapping(9) = New WIC.Reporting.TTXFieldMapping("Trimester22", "Trimester22")
        lMapping(10) = New WIC.Reporting.TTXFieldMapping("Trimester23", "Trimester23")
        lMapping(11) = New WIC.Reporting.TTXFieldMapping("Trimester2N", "Trimester2N")
        lMapping(12) = New WIC.Reporting.TTXFieldMapping("Trimester31", "Trimester31")
        lMapping(13) = New WIC.Reporting.TTXFieldMapping("Trimester32", "Trimester32")
        lMapping(14) = New WIC.Reporting.TTXFieldMapping("Trimester33", "Trimester33")
        lMapping(15) = New WIC.Reporting.TTXFieldMapping("Trimester3N", "Trimester3N")

        Me.TTXFieldMappings = lMapping

    End Sub

End Class
