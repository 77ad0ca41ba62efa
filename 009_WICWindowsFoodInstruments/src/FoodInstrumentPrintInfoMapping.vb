' Maps the FoodInstrumentPrintInfo source onto the FoodInstrumentSet_TTX report table, with ten
' field mappings covering the member, the site and the usage dates.
Imports WIC.Reporting

Public Class FoodInstrumentPrintInfoMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("FoodInstrumentSet_TTX", "FoodInstrumentPrintInfo")
        ' FoodInstrumentItemId is paired with FoodInstrumentId here, the same pairing
        ' FoodInstrumentItemMapping uses. All the other names match on both sides.
        Me.TTXFieldMappings = New TTXFieldMapping() { _
          New TTXFieldMapping("StateWicId", "StateWicId"), _
           New TTXFieldMapping("FoodInstrumentSetID", "FoodInstrumentSetID"), _
           New TTXFieldMapping("AgencyID", "AgencyID"), _
           New TTXFieldMapping("ServiceSiteId", "ServiceSiteId"), _
           New TTXFieldMapping("FirstUseDate", "FirstUseDate"), _
           New TTXFieldMapping("LastUseDate", "LastUseDate"), _
          New TTXFieldMapping("MemberName", "MemberName"), _
          New TTXFieldMapping("SerialNo", "SerialNo"), _
          New TTXFieldMapping("FoodInstrumentItemId", "FoodInstrumentId"), _
          New TTXFieldMapping("MICRNo", "MICRNo")}

    End Sub

    

End Class
