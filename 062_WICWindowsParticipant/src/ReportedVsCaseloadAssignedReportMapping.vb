' Builds an eleven-pair column map for one report, passing two names to the TTXTableMapping base
' and storing the filled TTXFieldMapping array in TTXFieldMappings.
Imports WIC.Reporting

Public Class ReportedVsCaseloadAssignedReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        ' The first name here carries no _TTX suffix, unlike the other mappings.
        MyBase.New("RptdVsCaseloadAssigned", "ReportedVsCaseloadAssignedListItem")

        ' Bound 10 gives eleven slots, indices 0 to 10.
        Dim lMapping(10) As WIC.Reporting.TTXFieldMapping

        lMapping(0) = New WIC.Reporting.TTXFieldMapping("SERVICESITEID", "ServiceSiteId")
        lMapping(1) = New WIC.Reporting.TTXFieldMapping("SERVICESITENAME", "ServiceSiteDesc")
        lMapping(2) = New WIC.Reporting.TTXFieldMapping("County", "CountCode")
        lMapping(3) = New WIC.Reporting.TTXFieldMapping("CountyDesc", "CountyDesc")
        lMapping(4) = New WIC.Reporting.TTXFieldMapping("Municipality", "MunicipalityCode")
      lMapping(5) = New WIC.Reporting.TTXFieldMapping("MunicipalityDesc", "MunicipalityDesc")
        ' Three WIC status fields, code, order and description, sit together at indices 6 to 8.
        lMapping(6) = New WIC.Reporting.TTXFieldMapping("WICStatus", "WicStatusCode")
        lMapping(7) = New WIC.Reporting.TTXFieldMapping("WICStatusOrder", "WicStatusOrder")
        lMapping(8) = New WIC.Reporting.TTXFieldMapping("WICStatusDesc", "WicStatusDesc")
        lMapping(9) = New WIC.Reporting.TTXFieldMapping("CaseloadAssigned", "CaseloadAssigned")
      lMapping(10) = New WIC.Reporting.TTXFieldMapping("RptdPartic", "ReportedParticipation")

        Me.TTXFieldMappings = lMapping

    End Sub

End Class
