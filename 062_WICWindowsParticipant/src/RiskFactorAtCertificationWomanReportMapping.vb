' Builds an eleven-pair column map for one report, passing two names to the TTXTableMapping base
' and storing the filled TTXFieldMapping array in TTXFieldMappings.
Imports WIC.Reporting

Public Class RiskFactorAtCertificationWomanReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        MyBase.New("RiskFactorAtCertByStatusW_TTX", "RiskFactorAtCertWomanListItems")

        ' Bound 10 gives eleven slots, indices 0 to 10.
        Dim lMapping(10) As WIC.Reporting.TTXFieldMapping

        lMapping(0) = New WIC.Reporting.TTXFieldMapping("AgencyId", "AgencyId")
        lMapping(1) = New WIC.Reporting.TTXFieldMapping("RiskCode", "RiskCode")
        lMapping(2) = New WIC.Reporting.TTXFieldMapping("WhiteCnt", "WhiteCnt")
        lMapping(3) = New WIC.Reporting.TTXFieldMapping("AgencyName", "AgencyName")
        lMapping(4) = New WIC.Reporting.TTXFieldMapping("BlackCnt", "BlackCnt")
      lMapping(5) = New WIC.Reporting.TTXFieldMapping("HispanicCnt", "HispanicCnt")
      lMapping(6) = New WIC.Reporting.TTXFieldMapping("AsianCnt", "AsianCnt")
      lMapping(7) = New WIC.Reporting.TTXFieldMapping("OtherCnt", "OtherCnt")
      ' Indices 0 to 7 match the infant mapping pair for pair; these three status counts are added
      ' at 8 to 10.
      lMapping(8) = New WIC.Reporting.TTXFieldMapping("PregnantCnt", "PregnantCnt")
      lMapping(9) = New WIC.Reporting.TTXFieldMapping("BreastfedCnt", "BreastfedCnt")
      lMapping(10) = New WIC.Reporting.TTXFieldMapping("NBreastfedCnt", "NBreastfedCnt")

        Me.TTXFieldMappings = lMapping

    End Sub

End Class
