' Supplies the field mappings for rows of V_BREASTPUMPISSUANCE, returning a new FieldMappings from
' each GetMappings call. Four identifiers pass True as the third argument: InventoryIssuedId,
' InventoryId, InventoryItemId and ProductId. Those four, plus CustomerId and Quantity, are tagged
' Static. The other fields, such as the dates, status, serial number and counselor name, carry no
' field type.
Option Strict On
Option Explicit On

Imports WIC.Inventory.Business

Namespace WIC.Inventory.Mapping
Public Class InventoryIssuedListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        With fieldMappings
            '#### Insert/Update custom field mappings and overrides below this line  ###
            .TableName = "V_BREASTPUMPISSUANCE"
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InventoryIssuedId", "InventoryIssuedId", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Static))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InventoryId", "InventoryId", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Static))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InventoryItemId", "InventoryItemId", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Static))
            ' CustomerId is Static like the identifiers around it but passes False, so it is not
            ' one of the True-flagged fields.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CustomerId", "CUSTOMERID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Static))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProductId", "ProductId", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Static))
            ' IssuedDate and ReturnedDate are the two Date fields and, like Status and
            ' SerialNumber, carry no field type, unlike the Static entries above.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IssuedDate", "IssuedDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Quantity", "Quantity", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Static))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProductName", "PRODUCTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Status", "Status", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 1))
            ' The SerialNumber property reads the SerialNbr column, so a rename on either side
            ' needs this line changed to match.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SerialNumber", "SerialNbr", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReturnedDate", "ReturnedDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubClass", "SubClass", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 2))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CounselorName", "COUNSELORNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 49))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsTracked", "ISTRACKED", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Char, 1))

            '#### Custom field mapping insertion stop ###
        End With
        Return fieldMappings
    End Function
End Class
End Namespace
