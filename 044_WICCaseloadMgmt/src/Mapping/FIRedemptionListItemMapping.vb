' Maps the V_FI_REDEMPTIONS view to a redemption list item. Each row carries agency and site ids
' with their names, a status, an FI type and a priority code. It also holds issued and redeemed
' counts, a redeemed amount and a paid date. As in the other mappings, the shared GetMappings
' builds a new list on each call.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

Public Class FIRedemptionListItemMapping
  Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

  Public Shared Shadows Function GetMappings() As FieldMappings
    Dim mappings As New FieldMappings
    With mappings
      .TableName = "V_FI_REDEMPTIONS"
      .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))             ' varchar(3)
      ' The Desc properties read the NAME columns: AgencyDesc reads AGENCYNAME and ServiceSiteDesc
      ' reads SERVICESITENAME.
      .Add(New FieldMapping("AgencyDesc", "AGENCYNAME", False, "String", DataType.String, 50))          ' varchar(50)
      .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))    ' varchar(3)
      .Add(New FieldMapping("ServiceSiteDesc", "SERVICESITENAME", False, "String", DataType.String, 50)) ' varchar(50)
      ' WicStatus allows 20 characters here, against 1 in the other mappings, so the status values
      ' are sized differently.
      .Add(New FieldMapping("WicStatus", "WICSTATUS", False, "String", DataType.String, 20))
      .Add(New FieldMapping("FIType", "FOODINSTRUMENTTYPE", False, "String", DataType.String, 5))      ' varchar(5)
      .Add(New FieldMapping("PriorityCode", "PRIORITY", False, "String", DataType.String, 1))
      ' FIAmountRedeemed is the only entry here named Decimal. Its size of 6 matches number(6,2),
      ' which holds values up to 9999.99.
      .Add(New FieldMapping("FIAmountRedeemed", "FIAMOUNTREDEEMED", False, "Decimal", DataType.Decimal, 6, FieldMapping.FieldTypeEnum.Key))  ' number(6,2)
      .Add(New FieldMapping("FITypeNumIssued", "FITYPENUMISSUED", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Key))    ' number(7,0)
      .Add(New FieldMapping("FITypeRedeemed", "FITYPEREDEEMED", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Key))  ' number(7,0)
      .Add(New FieldMapping("TotalFIIssued", "TOTALFIISSUED", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Key))  ' number(7,0)
      .Add(New FieldMapping("TotalFIRedeemed", "TOTALFIREDEEMED", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Key))  ' number(7,0)
      ' PaidDate uses the shorter constructor with no size argument, while the other date entries
      ' pass 0.
      .Add(New FieldMapping("PaidDate", "PAIDDATE", False, "Date", DataType.DateTime))  ' date

    End With
    Return mappings
  End Function

End Class

End Namespace
