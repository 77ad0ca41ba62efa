' Maps average and maximum prices per food instrument type and peer group onto
' PEERGROUPFOODINSTTYPEPRICE. GetMappings returns a new FieldMappings with nine entries: two with
' the Boolean argument set to True, two prices, four audit columns and an effective date.
Namespace Mapping
    Public Class PeerGroupFoodInstrumentPriceItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                .TableName = "PEERGROUPFOODINSTTYPEPRICE"
                ' FoodInstrumentTypeCode and PeerGroupCode are the two entries with the Boolean
                ' argument set to True.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodInstrumentTypeCode", "FOODINSTRUMENTTYPE", True, "String", DRALENIA.BPDS.DataAccess.DataType.String, 5))
                ' PeerGroupCode is declared Int32 here, while PeerGroupFoodItemHistoryMapping
                ' declares it as a 2-character String.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PeerGroupCode", "PEERGROUP", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AveragePrice", "AVGPRICE", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MaxPrice", "PRICE", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
                ' The audit entries use the CreateUser, CreateDate, ModifiedUser and ModifiedDate
                ' markers and sit before EffectivePriceDate.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Datetime, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifiedUser))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Datetime, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifiedDate))
                ' EffectivePriceDate is an ordinary date entry with a length of 0 and no
                ' FieldTypeEnum value.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EffectivePriceDate", "EFFECTIVEPRICEDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Datetime, 0))
            End With
            Return mappings
        End Function
    End Class
End Namespace
