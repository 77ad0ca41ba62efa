' Maps FOODPRESCRIPTIONITEMREASON, which holds reason codes for a prescription item. Its first
' three entries repeat, with the same types, the three entries flagged True in
' FoodPrescriptionItemMapping, and no generator is attached.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class FoodPrescriptionItemReasonMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings
            With mappings
                .TableName = "FOODPRESCRIPTIONITEMREASON"
                .Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.Char, 8))
                .Add(New FieldMapping("PrescriptionDate", "PRESCRIPTIONDATE", True, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("FoodItemId", "FOODITEMID", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Data))
                ' ReasonCode, a Char 2 column, is the fourth entry flagged True. It is the only
                ' entry here, other than the audit columns, that FoodPrescriptionItemMapping does
                ' not also declare.
                .Add(New FieldMapping("ReasonCode", "REASONCODE", True, "String", DataType.Char, 2))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Modify))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            Return mappings
        End Function
    End Class
End Namespace
