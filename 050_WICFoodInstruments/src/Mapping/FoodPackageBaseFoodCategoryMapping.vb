' Maps the FOODPACKAGEBASEFOODCAT table, which pairs a food package with a base food category,
' plus the four audit columns. No ValueGenerator is attached, so neither of the two entries
' flagged True gets a generated value from this mapping.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class FoodPackageBaseFoodCategoryMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings
            With mappings
                .TableName = "FOODPACKAGEBASEFOODCAT"
                ' This entry and BaseFoodCategoryId are both flagged True. Their types match the
                ' Int FOODPACKAGEID of FoodPackageMapping and the Char 1 BASEFOODCATEGORYID used
                ' in the other mappings.
                .Add(New FieldMapping("FoodpackageId", "FOODPACKAGEID", True, "Int32", DataType.Int, 0))
                .Add(New FieldMapping("BaseFoodCategoryId", "BASEFOODCATEGORYID", True, "String", DataType.Char, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Modify))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            Return mappings
        End Function
    End Class
End Namespace
