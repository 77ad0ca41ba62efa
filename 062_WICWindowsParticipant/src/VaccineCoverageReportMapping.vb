' Fills three identical-name pairs for dose, vaccine and received date.
Imports WIC.Reporting

Public Class VaccineCoverageReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VaccineCoverageReport_ttx", "ImmunizationDoseItem")
        ' Bound 2 gives three slots, indexes 0 to 2.
        TTXFieldMappings = New TTXFieldMapping(2) {}
        TTXFieldMappings(0) = New TTXFieldMapping("VaccineDose", "VaccineDose")
        TTXFieldMappings(1) = New TTXFieldMapping("VaccineId", "VaccineId")
        TTXFieldMappings(2) = New TTXFieldMapping("ReceivedDate", "ReceivedDate")
    End Sub

End Class
