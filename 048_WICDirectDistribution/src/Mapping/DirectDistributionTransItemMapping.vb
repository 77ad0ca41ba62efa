' Maps the line items of a direct distribution transaction to the DIRECTDISTRIBUTIONTRANSITEM
' table. It covers which food instrument, distribution item and inventory each line draws on, the
' quantity and prices, and the audit columns. Unlike the view mappings above, it names a table and
' tags its fields with FieldTypeEnum values, so the same set can be used when rows are written.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Namespace Mapping
    Public Class DirectDistributionTransItemMapping
        Inherits MappingBase
        Public Shared Function GetMappings() As FieldMappings
            Dim FixedMapping As New FieldMappings
            Dim orderBy As New OrderbyClause
            With FixedMapping
                .TableName = "DIRECTDISTRIBUTIONTRANSITEM"
                'Daily Distribution Trans Id
                .Add(New FieldMapping("DirectDistributionTransID", "DIRECTDISTRIBUTIONTRANSID", True, GetType(Int32).Name, DataType.Int32, 0, FieldMapping.FieldTypeEnum.NormalField))
                'Line Item Seq
                .Add(New FieldMapping("LineItemSeq", "LINEITEMSEQ", True, GetType(Int32).Name, DataType.Int32, 0, FieldMapping.FieldTypeEnum.NormalField))
                'Food Instrumnet ID
                .Add(New FieldMapping("FoodInstrumentID", "FOODINSTRUMENTID", False, GetType(Int32).Name, DataType.Int32, 0, FieldMapping.FieldTypeEnum.NormalField))
                'Distribution Item ID
                .Add(New FieldMapping("DistributionItemID", "DISTRIBUTIONITEMID", False, GetType(Int32).Name, DataType.Int32, 0, FieldMapping.FieldTypeEnum.NormalField))
                'Inventory ID 
                .Add(New FieldMapping("InventoryID", "INVENTORYID", False, GetType(Int32).Name, DataType.Int32, 0, FieldMapping.FieldTypeEnum.NormalField))
                'Inventory Quantity
                .Add(New FieldMapping("InventoryQty", "INVENTORYQTY", False, GetType(Int32).Name, DataType.Int32, 0, FieldMapping.FieldTypeEnum.NormalField))
                'Shelf Price
                .Add(New FieldMapping("ShelfPrice", "SHELFPRICE", False, GetType(Decimal).Name, DataType.Decimal, 0, FieldMapping.FieldTypeEnum.NormalField))
                'Total WIC Equivalent Units RDMD
                .Add(New FieldMapping("TotalWICEquivalentUnitsRDMD", "TOTALWICEQUIVALENTUNITSRDMD", False, GetType(Decimal).Name, DataType.Decimal, 0, FieldMapping.FieldTypeEnum.NormalField))
                'Created By User Id
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, GetType(String).Name, DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserID))
                'Created Date
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                'Modify User Id
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, GetType(String).Name, DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserID))
                'Modify Date
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            Return FixedMapping
        End Function
    End Class
End Namespace
