' Describes how each property of a redeemed-item record lines up with a column of the
' FOODINSTRUMENTITEMREDEEMED table, including its key flag, type names, string length and field
' kind. GetMappings is the only member, and it builds the whole description in one pass.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Namespace Mapping
    ''' <summary>
    ''' Maps the FOODINSTRUMENTITEMREDEEMED table, one row per redeemed item, keyed by
    ''' RedeemedItemID alone.
    ''' </summary>
    Public Class FoodInstrumentItemRedeemedMapping
        Inherits MappingBase
        ''' <summary>
        ''' Creates a new FieldMappings each time it is called, so each caller gets its own
        ''' instance.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings
            Dim FixedMapping As New FieldMappings
            With FixedMapping
                .TableName = "FOODINSTRUMENTITEMREDEEMED"
                ' RedeemedItemID has no value generator attached, unlike
                ' DirectDistributionTransID.
                .Add(New FieldMapping("RedeemedItemID", "REDEEMEDITEMID", True, GetType(Int32).Name, DataType.Int32, 0, FieldMapping.FieldTypeEnum.NormalField))
                .Add(New FieldMapping("FoodInstrumentID", "FOODINSTRUMENTID", False, GetType(Int32).Name, DataType.Int32, 0, FieldMapping.FieldTypeEnum.NormalField))
                .Add(New FieldMapping("DistributionItemID", "DISTRIBUTIONITEMID", False, GetType(Int32).Name, DataType.Int32, 0, FieldMapping.FieldTypeEnum.NormalField))
                .Add(New FieldMapping("RedeemedQuantity", "REDEEMEDQUANTITY", False, GetType(Decimal).Name, DataType.Decimal, 0, FieldMapping.FieldTypeEnum.NormalField))
                ' String columns pass their maximum length, which is 20 here and 16 for
                ' CardNumber, while numeric and date columns pass 0.
                .Add(New FieldMapping("UPCCD", "UPCCD", False, GetType(String).Name, DataType.String, 20))
                .Add(New FieldMapping("UPCPackageSizeUnits", "UPCPACKAGESIZEUNITS", False, GetType(Decimal).Name, DataType.Decimal, 0, FieldMapping.FieldTypeEnum.NormalField))
                .Add(New FieldMapping("CardNumber", "CARDNUMBER", False, GetType(String).Name, DataType.String, 16))
                ' Date columns pass the literal "Date" as their type name, while the other rows
                ' use GetType(...).Name and so pass "Int32", "Decimal" or "String".
                .Add(New FieldMapping("PurchaseDate", "PURCHASEDATE", False, "Date", DataType.Datetime, 0))
                ' Like UPCCD, CardNumber and PurchaseDate, PaidAmount and ClaimAmount leave out
                ' the field-type argument.
                .Add(New FieldMapping("PaidAmount", "PAIDAMOUNT", False, GetType(Int32).Name, DataType.Int32, 0))
                .Add(New FieldMapping("ClaimAmount", "CLAIMAMOUNT", False, GetType(Int32).Name, DataType.Int32, 0))
                ' CreateUserId and ModifyUserId carry no audit field type here, while CreateDate
                ' and ModifyDate keep theirs.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, GetType(String).Name, DataType.String, 20))
                ' From here on, the property names differ from their columns: CreateDate is stored
                ' in CREATEDTTM and ModifyDate in MODIFYDTTM.
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, GetType(String).Name, DataType.String, 20))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
                ' This Int32 ID is not part of the key, like FoodInstrumentID and
                ' DistributionItemID.
                .Add(New FieldMapping("InventoryLocationID", "INVENTORYLOCATIONID", False, GetType(Int32).Name, DataType.Int32, 0, FieldMapping.FieldTypeEnum.NormalField))
            End With
            Return FixedMapping
        End Function
    End Class
End Namespace
