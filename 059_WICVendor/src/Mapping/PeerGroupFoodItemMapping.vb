' Describes how a peer-group food item maps onto the PEERGROUPFOODITEM table. Each column gets one
' FieldMapping that gives the property name, column name, a True/False flag, CLR type name,
' database type, size and, for most, a field-type tag. GetMappings builds a new FieldMappings on
' each call, so a caller can change what it receives without affecting other callers. Only
' PEERGROUP and DISTRIBUTIONITEMID are passed True in the third argument, so together they form
' the flagged pair for a row.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.BusinessObjects

Namespace Mapping
    Public Class PeerGroupFoodItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            With mappings
                .TableName = "PEERGROUPFOODITEM"

                ' The property is named PeerGroupId but reads the PEERGROUP column, the same
                ' column that PeerGroupMapping and PeerGroupIdMapping expose as PeerGroupCode.
                .Add(New FieldMapping("PeerGroupId", "PEERGROUP", True, "Int32", DataType.Decimal, 0))
                .Add(New FieldMapping("DistributionItemId", "DISTRIBUTIONITEMID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Nullable))
                .Add(New FieldMapping("AveragePrice", "AVERAGEPRICE", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Nullable))
                .Add(New FieldMapping("OverridePrice", "OVERRIDEPRICE", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Nullable))
                .Add(New FieldMapping("MaxPrice", "MAXPRICE", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Nullable))
                ' A Boolean property stored in a one-character string column; FOODBASKET and
                ' UPDATERECORD are the only size-1 strings in this mapping.
                .Add(New FieldMapping("IsInFoodBasket", "FOODBASKET", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("FoodBasketQuantity", "FOODBASKETQTY", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Nullable))
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Delayed))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

            End With

            Return mappings
        End Function

    End Class

End Namespace
