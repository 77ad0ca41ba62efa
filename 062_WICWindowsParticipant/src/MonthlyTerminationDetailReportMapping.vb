' Builds a twelve-pair column map for one report, passing two names to the TTXTableMapping base
' and storing the filled TTXFieldMapping array in TTXFieldMappings.
Imports WIC.Reporting

Public Class MonthlyTerminationDetailReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        MyBase.New("MonthlyTerminationDetail_ttx", "MonthlyTerminationDetailListItem")

        ' Bound 11 gives twelve slots, indices 0 to 11, all set below.
        Dim lMapping(11) As WIC.Reporting.TTXFieldMapping

        lMapping(0) = New WIC.Reporting.TTXFieldMapping("AGENCYID", "AgencyId")
        lMapping(1) = New WIC.Reporting.TTXFieldMapping("SERVICESITEID", "ServiceSiteId")
        lMapping(2) = New WIC.Reporting.TTXFieldMapping("TERMREASON", "TermReasonCode")
        lMapping(3) = New WIC.Reporting.TTXFieldMapping("TERMREASONDESC", "TermReasonDescription")
        lMapping(4) = New WIC.Reporting.TTXFieldMapping("REPORTEDCYM", "ReportedCYM")
        lMapping(5) = New WIC.Reporting.TTXFieldMapping("FIRSTNAME", "FirstName")
        lMapping(6) = New WIC.Reporting.TTXFieldMapping("LASTNAME", "LastName")
        lMapping(7) = New WIC.Reporting.TTXFieldMapping("STATEWICID", "StateWicId")
        lMapping(8) = New WIC.Reporting.TTXFieldMapping("CERTTERMDATE", "CertTermDate")
        lMapping(9) = New WIC.Reporting.TTXFieldMapping("CERTWICSTATUS", "WicStatus")
        ' The first name of a pair need not resemble the second: ServiceSiteName feeds ClinicName
        ' here and NAME feeds AgencyName next.
        lMapping(10) = New WIC.Reporting.TTXFieldMapping("ServiceSiteName", "ClinicName")
        lMapping(11) = New WIC.Reporting.TTXFieldMapping("NAME", "AgencyName")

        Me.TTXFieldMappings = lMapping

    End Sub

End Class
