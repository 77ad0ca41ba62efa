' Maps history rows of per-item prices for a peer group onto PEERGROUPFOODITEMHISTORY. GetMappings
' returns a new FieldMappings with thirteen entries. Three of them have the Boolean argument set
' to True, and they are followed by prices, food-basket details, an update code and four audit
' columns.
Namespace Mapping
    Public Class PeerGroupFoodItemHistoryMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                .TableName = "PEERGROUPFOODITEMHISTORY"
                ' PeerGroupCode is a 2-character String here, while
                ' PeerGroupFoodInstrumentPriceItemMapping declares it as Int32.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PeerGroupCode", "PEERGROUP", True, "String", DRALENIA.BPDS.DataAccess.DataType.String, 2))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DistributionItemId", "DISTRIBUTIONITEMID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.PrimaryKeyOnly))
                ' ChangedTime is the third entry with the Boolean argument set to True, and it is
                ' held as a 20-character String rather than a date. The property name ChangedTime
                ' differs from the column name CHANGEDTTIME.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ChangedTime", "CHANGEDTTIME", True, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20))
                ' Every Int32 entry in this mapping carries PrimaryKeyOnly: DistributionItemId,
                ' the three prices and FoodBasketQuantity. Among them, only DistributionItemId has
                ' its Boolean argument set to True.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AveragePrice", "AVERAGEPRICE", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Int32, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.PrimaryKeyOnly))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OverridePrice", "OVERRIDEPRICE", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Int32, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.PrimaryKeyOnly))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MaxPrice", "MAXPRICE", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Int32, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.PrimaryKeyOnly))
                ' IsInFoodBasket is declared with the type name Boolean over a one-character
                ' String column.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsInFoodBasket", "FOODBASKET", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodBasketQuantity", "FOODBASKETQTY", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.PrimaryKeyOnly))
                ' UpdateRecordCode and its UPDATERECORD column match the entry of the same name in
                ' MonitoringVisitReasonMapping.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                ' The audit entries end the list with the CreateUser, CreateDate, ModifiedUser and
                ' ModifiedDate markers.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Datetime, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifiedUser))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Datetime, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifiedDate))
            End With
            Return mappings

        End Function
    End Class
End Namespace
