' Builds the field-to-column mapping for the PEERGROUPFOODITEM table, which
' PeerGroupFoodItem.InitObject assigns to its FieldMappings and loads into FieldValues.
' GetMappings sets the table name, then adds one entry per PeerGroupFoodItem property, giving its
' column, a type name, a DataType, a length and, for some entries, a FieldTypeEnum tag.
' PeerGroupId and DistributionItemId are the only entries passing True as the third argument. Five
' entries carry IsaSearchKey, and four carry audit tags.
Imports  DRALENIA.BPDS.DataAccess.FieldMapping
Imports  DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class PeerGroupFoodItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

#Region " Public Methods "
    ''' <summary>
    ''' Returns a newly built collection on each call, so changes a caller makes to it stay local to
    ''' that caller.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings

        Dim mappings As New FieldMappings
        With mappings
            .TableName = "PEERGROUPFOODITEM"
            ' The PEERGROUP column is also the one the instrument-price mapping uses for its
            ' PeerGroupCode property.
            .Add(New FieldMapping("PeerGroupId", _
                                  "PEERGROUP", _
                                  True, _
                                  "Int32", _
                                  DataType.Int32, _
                                  0))
            ' This entry combines True in the third argument with the IsaSearchKey tag, while the
            ' PeerGroupId entry above has no tag at all.
            .Add(New FieldMapping("DistributionItemId", _
                                  "DISTRIBUTIONITEMID", _
                                  True, _
                                  "Int32", _
                                  DataType.Int32, _
                                  0, _
                                  FieldTypeEnum.IsaSearchKey))
            ' All three price entries and FoodBasketQuantity carry IsaSearchKey here, whereas the
            ' price entries in the instrument-price mapping carry no tag.
            .Add(New FieldMapping("AveragePrice", _
                                  "AVERAGEPRICE", _
                                  False, _
                                  "Decimal", _
                                  DataType.Int32, _
                                  0, _
                                  FieldTypeEnum.IsaSearchKey))
            .Add(New FieldMapping("OverridePrice", _
                                  "OVERRIDEPRICE", _
                                  False, _
                                  "Decimal", _
                                  DataType.Int32, _
                                  0, _
                                  FieldTypeEnum.IsaSearchKey))
            .Add(New FieldMapping("MaxPrice", _
                                  "MAXPRICE", _
                                  False, _
                                  "Decimal", _
                                  DataType.Int32, _
                                  0, _
                                  FieldTypeEnum.IsaSearchKey))
            ' IsInFoodBasket is a Boolean property, but it is mapped as a one-character String
            ' column (DataType.String, length 1) rather than as a numeric type.
            .Add(New FieldMapping("IsInFoodBasket", _
                                  "FOODBASKET", _
                                  False, _
                                  "Boolean", _
                                  DataType.String, _
                                  1))
            .Add(New FieldMapping("FoodBasketQuantity", _
                                  "FOODBASKETQTY", _
                                  False, _
                                  "Int32", _
                                  DataType.Int32, _
                                  0, _
                                  FieldTypeEnum.IsaSearchKey))
            ' UpdateRecordCode is another one-character string column, and
            ' PeerGroupFoodItem.InitObject starts it as an empty string.
            .Add(New FieldMapping("UpdateRecordCode", _
                                  "UPDATERECORD", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  1))
            ' The audit entries match those in the instrument-price mapping in property name,
            ' column, length and FieldTypeEnum tag.
            .Add(New FieldMapping("CreateUserId", _
                                  "CREATEUSERID", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  20, _
                                  FieldTypeEnum.IsaAuditCreateUserId))
            .Add(New FieldMapping("CreateDate", _
                                  "CREATEDTTM", _
                                  False, _
                                  "Date", _
                                  DataType.Date, _
                                  0, _
                                  FieldTypeEnum.IsaAuditCreateDate))
            .Add(New FieldMapping("ModifyUserId", _
                                  "MODIFYUSERID", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  20, _
                                  FieldTypeEnum.IsaAuditModifyUserId))
            .Add(New FieldMapping("ModifyDate", _
                                  "MODIFYDTTM", _
                                  False, _
                                  "Date", _
                                  DataType.Date, _
                                  0, _
                                  FieldTypeEnum.IsaAuditModifyDate))
        End With

        Return mappings

    End Function

#End Region

End Class
End Namespace
