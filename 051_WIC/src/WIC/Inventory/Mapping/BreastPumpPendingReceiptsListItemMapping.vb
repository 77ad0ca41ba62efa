' Supplies the field mappings for rows of V_BREASTPUMP_PENDING_RECEIPTS. Each GetMappings call
' builds a new collection with one FieldMapping per property. The first seven entries name columns
' in the same mixed case as their properties, while the order fields name upper-case columns such
' as ORDERNUMBER. Every entry passes False as the third argument.
Option Strict On
Option Explicit On

Imports WIC.Inventory.Business

Namespace WIC.Inventory.Mapping
Public Class BreastPumpPendingReceiptsListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        With fieldMappings
            .TableName = "V_BREASTPUMP_PENDING_RECEIPTS"

            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ManufacturerName", "ManufacturerName", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char, 30 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Brand", "Brand", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 30 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BrandType", "BrandType", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 30 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubClassUseCode", "SubClassUseCode", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 1 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubClassUseType", "SubClassUseType", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 1 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubClassUseDescription", "SubClassUseDescription", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 135 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubClassTypeDescription", "SubClassTypeDescription", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 135 ) )
            ' From here on, the column names are upper-case copies of the property names, so keep
            ' that spelling when adding or renaming an order field.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OrderNumber", "ORDERNUMBER", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int , 0) )
            ' OrderDate is the only Date field in this set, with a length of 0 like the Int32
            ' fields around it.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OrderDate", "ORDERDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OrderPackagingQty", "ORDERPACKAGINGQTY", False, "Int32" , DRALENIA.BPDS.DataAccess.DataType.Int , 0) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LineItemQtyOrdered", "LINEITEMQTYORDERED", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int , 0) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LineItemQtyReceived", "LINEITEMQTYRECEIVED", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int , 0 ) )

            '#### Custom field mapping insertion stop ###
        End With
        Return fieldMappings
    End Function
End Class
End Namespace
