' Builds the field list that the data-access layer uses to move NutritionAssessmentContactItem
' rows to and from objects. GetMappings is shared and builds a new FieldMappings on every call, so
' each caller gets its own list.
Imports System
Imports DRALENIA.BPDS.Utilities.Caching

Namespace Mapping
    Public Class NutritionAssessmentContactItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase


        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim tblMappings As New DRALENIA.BPDS.DataAccess.FieldMappings

            ' Each FieldMapping pairs a property name with a column name, a .NET type name and a
            ' database type. In this list each name pair is identical except for the two audit
            ' dates.
            With tblMappings
                .TableName = "NutritionAssessmentContactItem"

                ' This entry is the only one that passes True as the third argument. Each
                ' foreign-key integer that follows passes False.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("NutritionAssessmentContactItemID", "NutritionAssessmentContactItemID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.T_INT))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("NutritionAssessmentContactID", "NutritionAssessmentContactID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.T_INT))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InterviewAgencyID", "InterviewAgencyID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.T_INT))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InterviewID", "InterviewID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.T_INT))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InterviewQuestionID", "InterviewQuestionID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.T_INT))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InterviewAnswerID", "InterviewAnswerID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.T_INT))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InterviewShortAnswerID", "InterviewShortAnswerID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.T_INT))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InterviewCommentID", "InterviewCommentID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.T_INT))

                ' The four audit entries also carry a length (20 for user IDs, 0 for dates) and a
                ' FieldTypeEnum tag. The date properties CreateDate and ModifyDate map to the
                ' columns CreateDtTm and ModifyDtTm.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserID", "CreateUserID", False, "String", DRALENIA.BPDS.DataAccess.DataType.T_VARCHAR, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftCreateUser))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CreateDtTm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.T_DATETIME, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftCreateDt))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserID", "ModifyUserID", False, "String", DRALENIA.BPDS.DataAccess.DataType.T_VARCHAR, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftModifyUser))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "ModifyDtTm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.T_DATETIME, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftModifyDt))
            End With

            Return tblMappings


        End Function

    End Class
End Namespace
