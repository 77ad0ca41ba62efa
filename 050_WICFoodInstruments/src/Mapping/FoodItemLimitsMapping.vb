' Maps food item limits onto the FoodItemLimits table. For each combination of food item, WIC
' status, age category, breastfeeding amount and multiples, it holds initial, minimum and maximum
' quantities, several further maximums, an increment, a retail package quantity, a distribution
' code and an active flag. No value generator is set, so every key value comes from the object.
Imports DRALENIA

Namespace Mapping
Public Class FoodItemLimitsMapping
    Inherits BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
        Dim mappings As New BPDS.DataAccess.FieldMappings

        With mappings
            .TableName = "FoodItemLimits"
            ' This entry and the next four pass True, so a row is identified by all five values
            ' together; changing any one of them addresses a different row.
            .Add(New BPDS.DataAccess.FieldMapping("FoodItemID", "FoodItemID", True, "Int32", BPDS.DataAccess.DataType.int, 0))
            .Add(New BPDS.DataAccess.FieldMapping("WICSTATUS", "WICSTATUS", True, "String", BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New BPDS.DataAccess.FieldMapping("AGECATEGORYID", "AGECATEGORYID", True, "String", BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New BPDS.DataAccess.FieldMapping("BREASTFEEDINGAMOUNT", "BREASTFEEDINGAMOUNT", True, "String", BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New BPDS.DataAccess.FieldMapping("Multiples", "Multiples", True, "String", BPDS.DataAccess.DataType.VarChar, 1))
            ' The quantity properties are Decimal while the columns are int, so fractional values
            ' do not fit these columns.
            .Add(New BPDS.DataAccess.FieldMapping("InitialQty", "InitialQty", False, "Decimal", BPDS.DataAccess.DataType.int, 0))
            .Add(New BPDS.DataAccess.FieldMapping("MinQty", "MinQty", False, "Decimal", BPDS.DataAccess.DataType.int, 0))
            .Add(New BPDS.DataAccess.FieldMapping("MaxQty", "MaxQty", False, "Decimal", BPDS.DataAccess.DataType.int, 0))
            .Add(New BPDS.DataAccess.FieldMapping("MaxRX", "MaxRX", False, "Decimal", BPDS.DataAccess.DataType.int, 0))
            .Add(New BPDS.DataAccess.FieldMapping("MaxFPIII", "MaxFPIII", False, "Decimal", BPDS.DataAccess.DataType.int, 0))
            .Add(New BPDS.DataAccess.FieldMapping("MaxQtyOnCheck", "MaxQtyOnCheck", False, "Decimal", BPDS.DataAccess.DataType.int, 0))
            .Add(New BPDS.DataAccess.FieldMapping("IncrementQty", "IncrementQty", False, "Decimal", BPDS.DataAccess.DataType.int, 0))
            .Add(New BPDS.DataAccess.FieldMapping("RetailPkgQty", "RetailPkgQty", False, "Decimal", BPDS.DataAccess.DataType.int, 0))
            .Add(New BPDS.DataAccess.FieldMapping("Distribution", "Distribution", False, "String", BPDS.DataAccess.DataType.VarChar, 1))
            ' IsActive maps to the column Active and is a Boolean kept in a one-character column.
            .Add(New BPDS.DataAccess.FieldMapping("IsActive", "Active", False, "Boolean", BPDS.DataAccess.DataType.VarChar, 1))
            ' The two user audit entries use the upper-case property names CREATEUSERID and
            ' MODIFYUSERID, unlike CreateDate and ModifyDate, and are matched to the object as
            ' written.
            .Add(New BPDS.DataAccess.FieldMapping("CREATEUSERID", "CREATEUSERID", False, "String", BPDS.DataAccess.DataType.VarChar, 20, BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", BPDS.DataAccess.DataType.datetime, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDateTime))
            .Add(New BPDS.DataAccess.FieldMapping("MODIFYUSERID", "MODIFYUSERID", False, "String", BPDS.DataAccess.DataType.VarChar, 20, BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", BPDS.DataAccess.DataType.datetime, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDateTime))

        End With

        Return mappings
    End Function

End Class
End Namespace
