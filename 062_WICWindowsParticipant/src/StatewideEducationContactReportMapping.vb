' Builds a seven-pair column map for one report, passing two names to the TTXTableMapping base and
' storing the filled TTXFieldMapping array in TTXFieldMappings.
Imports WIC.Reporting

Public Class StatewideEducationContactReportMapping
    		Inherits WIC.Reporting.TTXTableMapping

    		Sub New()
        ' Passes the same second name as StatewideEducationSummaryReportMapping; the first names
        ' differ only in the case of the suffix.
        MyBase.New("StatewideEducationSummary_ttx", "StatewideEducationContactsListItem")

        ' Bound 6 gives seven slots, indices 0 to 6.
        Dim lMapping(6) As WIC.Reporting.TTXFieldMapping

        lMapping(0) = New WIC.Reporting.TTXFieldMapping("AgencyId", "AgencyId")
        lMapping(1) = New WIC.Reporting.TTXFieldMapping("AgencyName", "AgencyName")
        lMapping(2) = New WIC.Reporting.TTXFieldMapping("ServiceSiteId", "ServiceSiteId")
        lMapping(3) = New WIC.Reporting.TTXFieldMapping("ServiceSiteName", "ServiceSiteName")
        lMapping(4) = New WIC.Reporting.TTXFieldMapping("Flag", "Flag")
        lMapping(5) = New WIC.Reporting.TTXFieldMapping("WicStatus", "WicStatus")
        lMapping(6) = New WIC.Reporting.TTXFieldMapping("ParticipantCount", "ParticipantCount")

        Me.TTXFieldMappings = lMapping

    End Sub

End Class
