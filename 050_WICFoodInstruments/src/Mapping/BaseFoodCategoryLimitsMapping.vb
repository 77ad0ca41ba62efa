' Maps the BaseFoodCategoryLimits table, where each row holds quantity limits under a combination
' of five one-character codes. There is no value generator, so the caller must set every flagged
' column before a row is added. Only the four audit columns carry create and modify user and date
' tags.
Imports DRALENIA.BPDS

Namespace Mapping
Public Class BaseFoodCategoryLimitsMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        Dim theFieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        With theFieldMappings
            .TableName = "BaseFoodCategoryLimits"
            ' WICSTATUS, AGECATEGORYID, BASEFOODCATEGORYID, BREASTFEEDINGAMOUNT and Multiples are
            ' the five mappings flagged True in the third argument. The bank exception mappings
            ' set that flag only on their generated id column. Each of the five is a one-character
            ' string.
            .Add(New DataAccess.FieldMapping("WICSTATUS", "WICSTATUS", True, "String", DataAccess.DataType.String, 1))
            .Add(New DataAccess.FieldMapping("AGECATEGORYID", "AGECATEGORYID", True, "String", DataAccess.DataType.String, 1))
            .Add(New DataAccess.FieldMapping("BASEFOODCATEGORYID", "BASEFOODCATEGORYID", True, "String", DataAccess.DataType.String, 1))
            .Add(New DataAccess.FieldMapping("BREASTFEEDINGAMOUNT", "BREASTFEEDINGAMOUNT", True, "String", DataAccess.DataType.String, 1))
            .Add(New DataAccess.FieldMapping("Multiples", "Multiples", True, "String", DataAccess.DataType.String, 1))
            ' The eight quantity columns from InitialQty to RetailPkgQty are Decimal with length
            ' 0. None of them is tagged NullEmptyStringConvert, unlike the amount columns in the
            ' bank exception mappings.
            .Add(New DataAccess.FieldMapping("InitialQty", "InitialQty", False, "Decimal", DataAccess.DataType.Decimal, 0))
            .Add(New DataAccess.FieldMapping("MinQty", "MinQty", False, "Decimal", DataAccess.DataType.Decimal, 0))
            .Add(New DataAccess.FieldMapping("MaxQty", "MaxQty", False, "Decimal", DataAccess.DataType.Decimal, 0))
            .Add(New DataAccess.FieldMapping("MaxRX", "MaxRX", False, "Decimal", DataAccess.DataType.Decimal, 0))
            .Add(New DataAccess.FieldMapping("MaxFPIII", "MaxFPIII", False, "Decimal", DataAccess.DataType.Decimal, 0))
            .Add(New DataAccess.FieldMapping("MaxQtyOnCheck", "MaxQtyOnCheck", False, "Decimal", DataAccess.DataType.Decimal, 0))
            .Add(New DataAccess.FieldMapping("IncrementQty", "IncrementQty", False, "Decimal", DataAccess.DataType.Decimal, 0))
            .Add(New DataAccess.FieldMapping("RetailPkgQty", "RetailPkgQty", False, "Decimal", DataAccess.DataType.Decimal, 0))
            ' Distribution and Active are one-character strings that sit outside the flagged set.
            .Add(New DataAccess.FieldMapping("Distribution", "Distribution", False, "String", DataAccess.DataType.String, 1))
            .Add(New DataAccess.FieldMapping("Active", "Active", False, "String", DataAccess.DataType.String, 1))
            ' As in the other mappings, the CreateDate and ModifyDate properties map to the
            ' columns CREATEDTTM and MODIFYDTTM.
            .Add(New DataAccess.FieldMapping("CREATEUSERID", "CREATEUSERID", False, "String", DataAccess.DataType.String, 20, DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataAccess.DataType.DateTime, 0, DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New DataAccess.FieldMapping("MODIFYUSERID", "MODIFYUSERID", False, "String", DataAccess.DataType.String, 20, DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataAccess.DataType.DateTime, 0, DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return theFieldMappings

    End Function

End Class
End Namespace
