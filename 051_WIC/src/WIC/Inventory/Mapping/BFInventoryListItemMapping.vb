' Builds the field mappings that BFInventoryListItem loads in its InitObject, all tied to one
' TableName. Each entry pairs a property name with a second name, mostly in upper case, plus a
' type string and a DataType.
Imports System.Data.DataSet
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.SqlClient
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.Base

Namespace WIC.Inventory.Mapping
''' <summary>
''' Adds only the Shared GetMappings, so no instance is needed to call it.
''' </summary>
Public Class BFInventoryListItemMapping
    Inherits MappingBase


    ''' <summary>
    ''' Connect the values of the information class to the call to the procedures that will interact with the database
    ''' </summary>
    Public Overloads Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        ' Each call returns a new FieldMappings, so item instances do not share one mapping set.
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        With mappings
            .TableName = "V_BREASTFEEDING_INVENTORY"
            ' ProductId keeps the same case in both names and carries 9 as its trailing number,
            ' where the other Int32 entries carry 0.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProductId", "ProductId", False, "Int32", DataType.Int32, 9))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProductName", "PRODUCTNAME", False, "String", DataType.String, 92))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubClass", "SubClass", False, "String", DataType.String, 20))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubclassUse", "SUBCLASSUSE", False, "String", DataType.String, 135))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubclassType", "SUBCLASSTYPE", False, "String", DataType.String, 135))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InventoryItemId", "INVENTORYITEMID", False, "Int32", DataType.Int32, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InventoryId", "INVENTORYID", False, "Int32", DataType.Int32, 0))
            ' The second name, SERIALNBR, is spelled differently from the SerialNumber property,
            ' so searching for one will not find the other.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SerialNumber", "SERIALNBR", False, "String", DataType.String, 20))
            ' The short FieldMapping name is the same type as the qualified one, through Imports
            ' DRALENIA.BPDS.DataAccess. The Boolean property is paired with DataType.Bit.
            .Add(New FieldMapping("IsTracked", "ISTRACKED", False, "Boolean", DataType.Bit, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Quantity", "QUANTITY", False, "Int32", DataType.Int32, 0))
            ' Status carries a trailing 1, the same number that IsTracked carries.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Status", "STATUS", False, "String", DataType.String, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InventoryLocationId", "INVENTORYLOCATIONID", False, "Int32", DataType.Int32, 0))

        End With

        Return mappings


    End Function

End Class
End Namespace
