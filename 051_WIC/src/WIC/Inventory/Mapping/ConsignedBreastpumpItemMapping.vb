' Supplies the field mappings for rows of V_CONSIGNED_BREASTPUMPS. Each GetMappings call builds a
' new FieldMappings, sets the table name and adds eighteen entries. Each entry pairs a property
' with an upper-case column of the same spelling. Every entry passes False as the third argument,
' and none has a field type or value generator. The set mixes text, Int32 identifiers, Date values
' and one Boolean.
Option Strict On
Option Explicit On

Imports WIC.Inventory.Business

Namespace WIC.Inventory.Mapping
Public Class ConsignedBreastpumpItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        With fieldMappings
            '#### Insert/Update custom field mappings and overrides below this line  ###
            .TableName = "V_CONSIGNED_BREASTPUMPS"
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ManufacturerName", "MANUFACTURERNAME", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 30 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ManufacturerBrand", "MANUFACTURERBRAND", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 30 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ManufacturerBrandType", "MANUFACTURERBRANDTYPE", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 30 ) )
            ' SubClassUse and SubClassType are 135-character text here, the width the other views
            ' give their description fields, not the one-character codes used there.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubClassUse", "SUBCLASSUSE", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 135 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubClassType", "SUBCLASSTYPE", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 135 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LocationId", "LOCATIONID", False, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SerialNumber", "SERIALNUMBER", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 20 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Status", "STATUS", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 1 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StatusDate", "STATUSDATE", False, "Date",  DRALENIA.BPDS.DataAccess.DataType.Date , 0 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LocationName", "LOCATIONNAME", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 80 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProductId", "PRODUCTID", False, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Disposition", "DISPOSITION", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 135 ) )
            ' InventoryItemId, InventoryId, InventoryLocationId and LocationId are four distinct
            ' Int32 fields mapped to different columns, so they cannot stand in for one another.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InventoryItemId", "INVENTORYITEMID", False, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InventoryId", "INVENTORYID", False, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InventoryLocationId", "INVENTORYLOCATIONID", False, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0 ) )
            ' IsTracked is the only Boolean in this set and uses DataType.Bit with a length of 1.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsTracked", "ISTRACKED", False, "Boolean",  DRALENIA.BPDS.DataAccess.DataType.Bit , 1 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ConsignedDate", "CONSIGNEDDATE", False, "Date",  DRALENIA.BPDS.DataAccess.DataType.Date , 0 ) )
            ' LoanedLocation has the same 80-character width as LocationName.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LoanedLocation", "LOANEDLOCATION", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char, 80 ) )
            '#### Custom field mapping insertion stop ###
        End With
        Return fieldMappings
    End Function
End Class
End Namespace
