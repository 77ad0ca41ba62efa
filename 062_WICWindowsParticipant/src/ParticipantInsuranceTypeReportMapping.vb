' Builds an eleven-pair column map for one report, passing two names to the TTXTableMapping base
' and storing the filled TTXFieldMapping array in TTXFieldMappings.
Imports WIC.Reporting

Public Class ParticipantInsuranceTypeReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        MyBase.New("ParticipantInsuranceType_TTX", "ParticipantInsuranceTypeListItems")

        ' Bound 10 gives eleven slots, indices 0 to 10.
        Dim lMapping(10) As WIC.Reporting.TTXFieldMapping

        lMapping(0) = New WIC.Reporting.TTXFieldMapping("COUNTY", "CountCode")
        lMapping(1) = New WIC.Reporting.TTXFieldMapping("COUNTYNAME", "CountyName")
        ' Code and description come as adjacent pairs: INSURANCETYPE with INSURANCE, then
        ' MEDICALHOMETYPE with MEDICALHOME, each mapped to differently spelled second names.
        lMapping(2) = New WIC.Reporting.TTXFieldMapping("INSURANCETYPE", "InsuranceType")
        lMapping(3) = New WIC.Reporting.TTXFieldMapping("INSURANCE", "InsuranceDecription")
        lMapping(4) = New WIC.Reporting.TTXFieldMapping("MEDICALHOMETYPE", "MedicalHomeType")
        lMapping(5) = New WIC.Reporting.TTXFieldMapping("MEDICALHOME", "MedicalHomeTypeDescription")
        lMapping(6) = New WIC.Reporting.TTXFieldMapping("COUNTINFANTS", "CountInfants")
        lMapping(7) = New WIC.Reporting.TTXFieldMapping("COUNTCHILDREN", "CountChildren")
      lMapping(8) = New WIC.Reporting.TTXFieldMapping("COUNTPREGNANT", "CountPregnant")
      lMapping(9) = New WIC.Reporting.TTXFieldMapping("COUNTBREASTFED", "CountBreastFed")
      lMapping(10) = New WIC.Reporting.TTXFieldMapping("COUNTNONBREASTFED", "CountNonBreastFed")

        Me.TTXFieldMappings = lMapping

    End Sub

End Class
