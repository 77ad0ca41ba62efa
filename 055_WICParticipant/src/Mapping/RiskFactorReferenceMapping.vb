' Builds the field map between risk factor reference properties and the RISKFACTORREFERENCE table
' for the data access layer. Each GetMappings call creates a new FieldMappings and names the
' table. It then adds one FieldMapping per property, giving the column, a True/False flag, a type
' name, a DataType, a size and sometimes a field role. No state is kept between calls.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class RiskFactorReferenceMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings

        Dim map As New FieldMappings
        With map
            .TableName = "RISKFACTORREFERENCE"
            ' RiskFactorCode, WicStatusCode, AgeCategoryCode, AmountBreastfeeding and
            ' AmountBreastfeeding2 are the only entries passed True as the third argument.
            .Add(New FieldMapping("RiskFactorCode", "RISKFACTORID", True, "String", DataType.String, 6))
            .Add(New FieldMapping("WicStatusCode", "WICSTATUS", True, "String", DataType.String, 1))
            .Add(New FieldMapping("AgeCategoryCode", "AGECATEGORYID", True, "String", DataType.String, 1))
            .Add(New FieldMapping("AmountBreastfeeding", "AMOUNTBREASTFEEDING", True, "String", DataType.String, 1))
            .Add(New FieldMapping("PriorityCode", "PRIORITY", False, "String", DataType.String, 1))
            ' IsHighRisk is declared as a Boolean property but stored through DataType.String with
            ' size 1, so its value crosses between a Boolean property and a one-character string
            ' column.
            .Add(New FieldMapping("IsHighRisk", "HIGHRISK", False, "Boolean", DataType.String, 1))
            ' ThresholdId uses the same THRESHOLDID column name as the key entry in
            ' RiskFactorThresholdMapping.
            .Add(New FieldMapping("ThresholdId", "THRESHOLDID", False, "Int32", DataType.Int32, 9))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 60))
            .Add(New FieldMapping("AssignmentMethod", "ASSIGNMENTMETHOD", False, "String", DataType.String, 1))
            ' DefaultFoodPackageId is the only non-audit column here marked Not_Updated.
            .Add(New FieldMapping("DefaultFoodPackageId", "FOODPACKAGEID", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Not_Updated))
            .Add(New FieldMapping("DfpPriorityCode", "DFPPRIORITY", False, "String", DataType.String, 1))
            .Add(New FieldMapping("DefaultAssessment", "DEFAULTASSESSMENT", False, "String", DataType.String, 4000))
            .Add(New FieldMapping("DefaultPlan", "DEFAULTPLAN", False, "String", DataType.String, 4000))
            .Add(New FieldMapping("EffectiveDate", "EFFECTIVEDATE", False, "Date", DataType.Date, 0))
            .Add(New FieldMapping("ExpirationDate", "EXPIRATIONDATE", False, "Date", DataType.Date, 0))
            ' The four audit columns carry the CreateUser, CreateDttm, ModifyUser and ModifyDttm
            ' roles. The same four-column pattern recurs in most maps in this folder.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDttm))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDttm))
            .Add(New FieldMapping("AssignmentRestriction", "ASSIGNMENTRESTRICTION", False, "String", DataType.String, 1))
            '-- breastfeeding autoassignment enhancement
            .Add(New FieldMapping("AmountBreastfeeding2", "AmountBreastfeeding2", True, "String", DataType.String, 1))
        End With

        Return map
    End Function

End Class
End Namespace
