' Maps SURVEYQUESTION rows, one per survey, question number and language. Each row holds the
' question text of up to 1000 characters and a memo-only flag.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class SurveyQuestionMapping : Inherits MappingBase

#Region "Mapping"

        Public Shared Function GetMappings() As FieldMappings

            Dim targetTable As String = "SURVEYQUESTION"
            Dim mappings As New FieldMappings() With {.TableName = targetTable}

            ' Three columns are flagged True, so the same question number under a different
            ' LANGUAGECD is a separate row. SurveyId passes length 9, matching the survey mapping,
            ' and QuestionNumber passes 5.
            mappings.Add(New FieldMapping("SurveyId", "SURVEYID", True, "Int32", DataType.Int32, 9))
            mappings.Add(New FieldMapping("QuestionNumber", "QUESTIONNBR", True, "Int32", DataType.Int32, 5))
            mappings.Add(New FieldMapping("LanguageCode", "LANGUAGECD", True, "String", DataType.String, 2))

            mappings.Add(New FieldMapping("QuestionText", "QUESTIONTEXT", False, "String", DataType.String, 1000))
            ' IsMemoOnly is Boolean on the property side but stored as a one-character string
            ' column.
            mappings.Add(New FieldMapping("IsMemoOnly", "MEMOONLYIND", False, "Boolean", DataType.String, 1))

            ' The audit columns carry the same four field kinds as the other mappings.
            mappings.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertUser))
            mappings.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.InsertDate))
            mappings.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateUser))
            mappings.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.UpdateDate))

            Return mappings

        End Function

#End Region

    End Class
End Namespace
