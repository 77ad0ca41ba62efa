' Maps the FOODPRESCRIPTION header row. It holds StateWicId and PrescriptionDate, both flagged
' True, then an enhanced-breastfeeding flag, status and update-record codes, the prescription type
' id, and finally the four audit columns. No ValueGenerator is attached, so neither flagged value
' is generated here.
Imports WIC.Common

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.FieldMapping
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class FoodPrescriptionMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings
            With mappings
                .TableName = "FOODPRESCRIPTION"
                .Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.Char, 8))
                .Add(New FieldMapping("PrescriptionDate", "PRESCRIPTIONDATE", True, "Date", DataType.DateTime, 0))
                ' A Boolean stored in a one-character Char column, following the same pattern as
                ' the flags in FoodItemMapping.
                .Add(New FieldMapping("HasEnhancedBreastfeedingItems", "ENHBFITEMSADDED", False, "Boolean", DataType.Char, 1))
                ' WICSTATUS and UPDATERECORD are declared VarChar of length 1, and they are the
                ' only VarChar entries in these mappings.
                .Add(New FieldMapping("WicStatusCode", "WICSTATUS", False, "String", DataType.VarChar, 1))
                ' This is a plain Data field with no generator. It matches the column that
                ' FoodPrescriptionTypeMapping attaches GetNextFoodPrescriptionTypeId to.
                .Add(New FieldMapping("FoodPrescriptionTypeId", "FOODPRESCRIPTIONTYPEID", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Data))
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.VarChar, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Modify))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            Return mappings
        End Function
    End Class
End Namespace
