' Builds a new FieldMappings for the RISKFACTORTHRESHOLD table on each GetMappings call, pairing
' each threshold property with its column, type and size. ThresholdId, AssignmentType and
' OperationPriority are the entries passed True. The rest are data columns plus the usual four
' audit columns.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class RiskFactorThresholdMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings

        Dim map As New FieldMappings
        With map
            .TableName = "RISKFACTORTHRESHOLD"
            ' ThresholdId is both passed True and marked Not_Updated. RiskFactorReferenceMapping
            ' refers to the same THRESHOLDID column name.
            .Add(New FieldMapping("ThresholdId", "THRESHOLDID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Not_Updated))
            .Add(New FieldMapping("AssignmentType", "ASSIGNMENTTYPE", True, "String", DataType.String, 1))
            .Add(New FieldMapping("OperationPriority", "OPERATIONPRIORITY", True, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("FieldName", "FIELDNAME", False, "String", DataType.String, 20))
            ' Operator, FieldValue and WHOFieldValue are each given size 2, so longer operators or
            ' values would need these sizes raised too.
            .Add(New FieldMapping("Operator", "OPERATOR", False, "String", DataType.String, 2))
            .Add(New FieldMapping("FieldValue", "FIELDVALUE", False, "String", DataType.String, 2))
            .Add(New FieldMapping("FieldUnits", "FIELDUNITS", False, "String", DataType.String, 10))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDttm))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDttm))
            .Add(New FieldMapping("WHOFieldValue", "WHOFIELDVALUE", False, "String", DataType.String, 2))
        End With

        Return map
    End Function

End Class
End Namespace
