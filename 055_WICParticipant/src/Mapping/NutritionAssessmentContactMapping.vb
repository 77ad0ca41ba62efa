' Lists the columns of the NutritionAssessmentContact table for the data-access layer, returning a
' fresh FieldMappings from each GetMappings call.
Imports System
Imports DRALENIA.BPDS.Utilities.Caching

Namespace Mapping
    Public Class NutritionAssessmentContactMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase


        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim tblMappings As New DRALENIA.BPDS.DataAccess.FieldMappings

            With tblMappings
                .TableName = "NutritionAssessmentContact"

                ' NutritionAssessmentContactID is the only entry flagged True here. The item and
                ' risk-factor mappings carry this same ID as a column flagged False.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("NutritionAssessmentContactID", "NutritionAssessmentContactID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.T_INT))
                ' StateWICID is limited to 8 characters and RFAssigned to 1, so RFAssigned holds a
                ' single-character code.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWICID", "StateWICID", False, "String", DRALENIA.BPDS.DataAccess.DataType.T_VARCHAR, 8))
                ' ContactDate and CertStartDate give no length argument. The audit dates differ:
                ' they pass 0 along with a FieldTypeEnum tag.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ContactDate", "ContactDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.T_DATETIME))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CertStartDate", "CertStartDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.T_DATETIME))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("RFAssigned", "RFAssigned", False, "String", DRALENIA.BPDS.DataAccess.DataType.T_VARCHAR, 1))
                ' The audit entries follow the same pattern as the other mappings: user IDs of 20
                ' characters, and date properties mapped to CreateDtTm and ModifyDtTm.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserID", "CreateUserID", False, "String", DRALENIA.BPDS.DataAccess.DataType.T_VARCHAR, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftCreateUser))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CreateDtTm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.T_DATETIME, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftCreateDt))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserID", "ModifyUserID", False, "String", DRALENIA.BPDS.DataAccess.DataType.T_VARCHAR, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftModifyUser))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "ModifyDtTm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.T_DATETIME, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftModifyDt))
            End With

            Return tblMappings


        End Function

    End Class
End Namespace
