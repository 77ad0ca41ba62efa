' Describes how NutritionAssessmentContactItemRiskFactor objects map to the
' NutritionAssessmentContactItemRiskFactor table.
' NutritionAssessmentContactItemRiskFactor.InitObject calls GetMappings and stores the result in
' its FieldMappings, so the first name of each entry lines up with a property of that class.
Imports System
Imports DRALENIA.BPDS.Utilities.Caching

Namespace Mapping
    Public Class NutritionAssessmentContactItemRiskFactorMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase


        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim tblMappings As New DRALENIA.BPDS.DataAccess.FieldMappings

            With tblMappings
                .TableName = "NutritionAssessmentContactItemRiskFactor"

                ' The row's own ID is the only entry passed True. The row also holds both
                ' NutritionAssessmentContactID and NutritionAssessmentContactItemID, so it refers
                ' to its contact directly as well as to its item.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("NutritionAssessmentContactItemRiskFactorID", "NutritionAssessmentContactItemRiskFactorID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.T_INT))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("NutritionAssessmentContactID", "NutritionAssessmentContactID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.T_INT))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("NutritionAssessmentContactItemID", "NutritionAssessmentContactItemID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.T_INT))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InterviewAgencyID", "InterviewAgencyID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.T_INT))
                ' Two string columns have explicit lengths. AmountBreastfeeding2 allows 10
                ' characters, which is room enough for the default "4" that the business object
                ' sets, and RiskFactorID allows 6.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AmountBreastfeeding2", "AmountBreastfeeding2", False, "String", DRALENIA.BPDS.DataAccess.DataType.T_VARCHAR, 10))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("RiskFactorID", "RiskFactorID", False, "String", DRALENIA.BPDS.DataAccess.DataType.T_VARCHAR, 6))
                ' The audit entries are tagged with FieldTypeEnum values and map CreateDate and
                ' ModifyDate onto the CreateDtTm and ModifyDtTm columns.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserID", "CreateUserID", False, "String", DRALENIA.BPDS.DataAccess.DataType.T_VARCHAR, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftCreateUser))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CreateDtTm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.T_DATETIME, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftCreateDt))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserID", "ModifyUserID", False, "String", DRALENIA.BPDS.DataAccess.DataType.T_VARCHAR, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftModifyUser))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "ModifyDtTm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.T_DATETIME, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftModifyDt))
            End With

            Return tblMappings


        End Function

    End Class
End Namespace
