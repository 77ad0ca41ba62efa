' Builds a nine-pair column map for one report, passing two names to the TTXTableMapping base and
' storing the filled TTXFieldMapping array in TTXFieldMappings.
Imports WIC.Reporting

Public Class NonParticipationReasonReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        MyBase.New("NonParticipationReason_TTX", "NonParticipationReasonListItems")

        ' Bound 8 gives nine slots, indices 0 to 8.
        Dim lMapping(8) As WIC.Reporting.TTXFieldMapping

        lMapping(0) = New WIC.Reporting.TTXFieldMapping("AGENCYID", "AgencyId")
        lMapping(1) = New WIC.Reporting.TTXFieldMapping("AGENCYNAME", "AgencyName")
        lMapping(2) = New WIC.Reporting.TTXFieldMapping("CERTTERMREASON", "CertTermReasonCode")
        lMapping(3) = New WIC.Reporting.TTXFieldMapping("CERTTERMDESC", "CertTermReasonDesc")
        ' Short first names map to longer second names, so WOMENP, WOMENB and WOMENN pair with
        ' CountWomenPregnant, CountWomenBreastFeeding and CountWomenNonBreastfeeding.
        lMapping(4) = New WIC.Reporting.TTXFieldMapping("WOMENP", "CountWomenPregnant")
        lMapping(5) = New WIC.Reporting.TTXFieldMapping("WOMENB", "CountWomenBreastFeeding")
        lMapping(6) = New WIC.Reporting.TTXFieldMapping("WOMENN", "CountWomenNonBreastfeeding")
        lMapping(7) = New WIC.Reporting.TTXFieldMapping("INFANTS", "CountInfants")
      lMapping(8) = New WIC.Reporting.TTXFieldMapping("CHILDREN", "CountChildren")


        Me.TTXFieldMappings = lMapping

    End Sub

End Class
