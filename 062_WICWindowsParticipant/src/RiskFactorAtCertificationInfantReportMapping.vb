' Builds an eight-pair column map for one report, passing two names to the TTXTableMapping base
' and storing the filled TTXFieldMapping array in TTXFieldMappings.
Imports WIC.Reporting

Public Class RiskFactorAtCertificationInfantReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        MyBase.New("RiskFactorAtCertByStatusI_TTX", "RiskFactorAtCertInfantListItems")

        ' Bound 7 gives eight slots, indices 0 to 7.
        Dim lMapping(7) As WIC.Reporting.TTXFieldMapping

        lMapping(0) = New WIC.Reporting.TTXFieldMapping("AgencyId", "AgencyId")
        lMapping(1) = New WIC.Reporting.TTXFieldMapping("RiskCode", "RiskCode")
        ' Every name is used on both sides; AgencyName sits between the race counts, so index
        ' order does not follow name grouping.
        lMapping(2) = New WIC.Reporting.TTXFieldMapping("WhiteCnt", "WhiteCnt")
        lMapping(3) = New WIC.Reporting.TTXFieldMapping("AgencyName", "AgencyName")
        lMapping(4) = New WIC.Reporting.TTXFieldMapping("BlackCnt", "BlackCnt")
        lMapping(5) = New WIC.Reporting.TTXFieldMapping("HispanicCnt", "HispanicCnt")
        lMapping(6) = New WIC.Reporting.TTXFieldMapping("AsianCnt", "AsianCnt")
        lMapping(7) = New WIC.Reporting.TTXFieldMapping("OtherCnt", "OtherCnt")

        Me.TTXFieldMappings = lMapping

    End Sub

End Class
