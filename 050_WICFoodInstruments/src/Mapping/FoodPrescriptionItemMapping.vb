' Maps FOODPRESCRIPTIONITEM, with one row per food item on a prescription, holding a quantity,
' special-prescription dates, a verbal-reason flag and a physician name. StateWicId,
' PrescriptionDate and FoodItemId are flagged True. None of them has a generator, so none gets a
' generated value from this mapping.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class FoodPrescriptionItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings
            With mappings
                .TableName = "FOODPRESCRIPTIONITEM"
                ' StateWicId (Char 8) and PrescriptionDate have the same names and types as the
                ' two entries flagged True in FoodPrescriptionMapping and
                ' FoodPrescriptionItemReasonMapping.
                .Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.Char, 8))
                .Add(New FieldMapping("PrescriptionDate", "PRESCRIPTIONDATE", True, "Date", DataType.DateTime, 0))
                ' Tagged FieldTypeEnum.Data, with the same Int shape as the generated FOODITEMID
                ' in FoodItemMapping.
                .Add(New FieldMapping("FoodItemId", "FOODITEMID", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Data))
                ' ItemQuantity is a Decimal property paired with a DataType.Int column.
                .Add(New FieldMapping("ItemQuantity", "ITEMQUANTITY", False, "Decimal", DataType.Int, 0, FieldMapping.FieldTypeEnum.Data))
                ' Both special dates are plain DateTime entries and are not flagged True.
                .Add(New FieldMapping("SpecialRxStartDate", "SPECIALRXSTART", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("SpecialRxEndDate", "SPECIALRXEND", False, "Date", DataType.DateTime, 0))
                ' A Boolean stored in a one-character Char column, like the flags in
                ' FoodItemMapping.
                .Add(New FieldMapping("ReasonGivenVerbally", "VERBALIND", False, "Boolean", DataType.Char, 1))
                ' Callers bind to the property name exactly as spelled here.
                .Add(New FieldMapping("PhysicansName", "PHYSICIANNAME", False, "String", DataType.Char, 50))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Modify))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            Return mappings
        End Function
    End Class
End Namespace
