' Builds an eleven-pair column map for one report, passing two names to the TTXTableMapping base
' and storing the filled TTXFieldMapping array in TTXFieldMappings.
Imports WIC.Reporting

Public Class MonthlyTerminationSummaryReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        MyBase.New("MonthlyTerminationSummary_ttx", "MonthlyTerminationSummaryListItem")

        ' Bound 10 gives eleven slots, indices 0 to 10.
        Dim lMapping(10) As WIC.Reporting.TTXFieldMapping

        lMapping(0) = New WIC.Reporting.TTXFieldMapping("AGENCYID", "AgencyId")
        lMapping(1) = New WIC.Reporting.TTXFieldMapping("SERVICESITEID", "ServiceSiteId")
        lMapping(2) = New WIC.Reporting.TTXFieldMapping("TERMREASON", "TermReasonCode")
        lMapping(3) = New WIC.Reporting.TTXFieldMapping("TERMREASONDESC", "TermReasonDesc")
        ' Written in lower case, unlike its upper-case neighbours, and paired with ClinicName; the
        ' last slot pairs NAME with AgencyName.
        lMapping(4) = New WIC.Reporting.TTXFieldMapping("servicesitename", "ClinicName")
        lMapping(5) = New WIC.Reporting.TTXFieldMapping("COUNTPREGNANT", "PregnantCnt")
        lMapping(6) = New WIC.Reporting.TTXFieldMapping("COUNTBREASTFED", "BreastFedCnt")
        lMapping(7) = New WIC.Reporting.TTXFieldMapping("COUNTNONBREASTFED", "NonBreastFedCnt")
        lMapping(8) = New WIC.Reporting.TTXFieldMapping("COUNTINFANTS", "InfantCnt")
        lMapping(9) = New WIC.Reporting.TTXFieldMapping("COUNTCHILDREN", "ChildrenCnt")
        lMapping(10) = New WIC.Reporting.TTXFieldMapping("NAME", "AgencyName")

        Me.TTXFieldMappings = lMapping

    End Sub

End Class
