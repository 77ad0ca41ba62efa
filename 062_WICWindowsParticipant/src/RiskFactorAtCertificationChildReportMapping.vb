' Describes one report's fields to the shared TTX mapping base class. The constructor passes the
' base two names, fills a ten-element array of field mappings and stores it in the inherited
' TTXFieldMappings property.
Imports WIC.Reporting

''' <summary>
''' Risk code counts by race, plus Child13Cnt and Child35Cnt, which the infant mapping does not
''' have.
''' </summary>
Public Class RiskFactorAtCertificationChildReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        ' The base constructor receives the two names in this order, and swapping them would
        ' change what each parameter gets.
        MyBase.New("RiskFactorAtCertByStatusC_TTX", "RiskFactorAtCertChildListItems")

        ' Ten slots, indices 0 to 9.
        Dim lMapping(9) As WIC.Reporting.TTXFieldMapping

        ' Every entry passes the same name twice, so each field keeps its name on both sides.
        ' Adding a field means raising the array bound, or the new index throws.
        lMapping(0) = New WIC.Reporting.TTXFieldMapping("AgencyId", "AgencyId")
        lMapping(1) = New WIC.Reporting.TTXFieldMapping("RiskCode", "RiskCode")
        lMapping(2) = New WIC.Reporting.TTXFieldMapping("WhiteCnt", "WhiteCnt")
        lMapping(3) = New WIC.Reporting.TTXFieldMapping("AgencyName", "AgencyName")
        lMapping(4) = New WIC.Reporting.TTXFieldMapping("Child35Cnt", "Child35Cnt")
        lMapping(5) = New WIC.Reporting.TTXFieldMapping("Child13Cnt", "Child13Cnt")
        lMapping(6) = New WIC.Reporting.TTXFieldMapping("BlackCnt", "BlackCnt")
        lMapping(7) = New WIC.Reporting.TTXFieldMapping("HispanicCnt", "HispanicCnt")
        lMapping(8) = New WIC.Reporting.TTXFieldMapping("AsianCnt", "AsianCnt")
        lMapping(9) = New WIC.Reporting.TTXFieldMapping("OtherCnt", "OtherCnt")

        ' Assigned only after all ten slots are set, since a slot left unset would be Nothing in
        ' the array handed over.
        Me.TTXFieldMappings = lMapping

    End Sub

End Class
