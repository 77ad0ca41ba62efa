' Maps the ELIGIBLEESTIMATE table. It is the only mapping in these files whose entries include
' audit fields and pass True as the third argument. A row is identified by agency, service site,
' county code and a 6-character estimate date. It then holds counts of eligibles and an unserved
' percentage.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

''' <summary>
''' No instance state. The shared GetMappings returns a new list every time it is called.
''' </summary>
Public Class EligibleEstimateMapping
  Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

  Public Shared Shadows Function GetMappings() As FieldMappings
    Dim mappings As New FieldMappings
    With mappings
      .TableName = "ELIGIBLEESTIMATE"
      ' The four leading entries are the only ones in these files that pass True as the third
      ' argument. Together they cover agency, site, county and estimate date.
      .Add(New FieldMapping("AgencyId", "AGENCYID", True, "String", DataType.String, 3)) ' varchar(3)
      .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", True, "String", DataType.String, 3)) ' varchar(3)
      .Add(New FieldMapping("CountyCode", "COUNTYCD", True, "String", DataType.String, 3)) ' varchar(3)
      ' EstimateDate is a 6-character string, not a date, so it is compared and stored as text.
      .Add(New FieldMapping("EstimateDate", "ESTIMATEDATE", True, "String", DataType.String, 6)) ' varchar(6)
      .Add(New FieldMapping("CensusEligible", "CENSUSELIGIBLE", False, "Int32", DataType.Decimal, 0)) ' Number
      .Add(New FieldMapping("StateEligible", "STATEELIGIBLE", False, "Int32", DataType.Decimal, 0)) ' Number
      .Add(New FieldMapping("OtherTribeEligible", "OTHERTRIBEELIGIBLE", False, "Int32", DataType.Decimal, 0)) ' Number
      .Add(New FieldMapping("StateAgencyEligible", "STATEAGENCYELIGIBLE", False, "Int32", DataType.Decimal, 0)) ' Number
      .Add(New FieldMapping("EstimatedUnservedEligibles", "ESTIMATEDUNSERVEDELIGIBLES", False, "Int32", DataType.Decimal, 0)) ' Number
      ' EstimatedUnservedPercent names Decimal rather than Int32, unlike the count fields above,
      ' so its type allows a fractional value.
      .Add(New FieldMapping("EstimatedUnservedPercent", "ESTIMATEDUNSERVEDPERCENT", False, "Decimal", DataType.Decimal, 0)) ' Number
      ' The four audit entries are marked by their FieldTypeEnum kind rather than by name. Their
      ' columns are CREATEUSERID, CREATEDTTM, MODIFYUSERID and MODIFYDTTM.
      .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.AuditCreateUserId)) ' varchar(20)
      .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.AuditCreateDate)) ' Date
      .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.AuditModifyUserId))
      .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.AuditModifyDate)) ' Date
    End With
    Return mappings
  End Function

End Class

End Namespace
