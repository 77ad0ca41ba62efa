' Maps SurveyResponse rows, one per respondent, survey, question number and language. Each row
' holds a two-character answer code and up to 4000 characters of memo text.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping
    Public Class SurveyResponseMapping : Inherits MappingBase

#Region "Mapping"

        Public Shared Function GetMappings() As FieldMappings


            Dim targetTable As String = "SurveyResponse"
            Dim mappings As New FieldMappings() With {.TableName = targetTable}


            ' Unlike in the respondent mapping, RespondentId has no generator here, so its value
            ' must already be set when a response is saved, such as the id produced when the
            ' respondent row was inserted.
            mappings.Add(New FieldMapping("RespondentId", "RESPONDENTID", True, "Int32", DataType.Int32, 0))
            mappings.Add(New FieldMapping("SurveyId", "SURVEYID", True, "Int32", DataType.Int32, 0))
            ' The Int32 keys pass length 0 here, while the question mapping passes 9 and 5 for the
            ' same SurveyId and QuestionNumber columns.
            mappings.Add(New FieldMapping("QuestionNumber", "QUESTIONNBR", True, "Int32", DataType.Int32, 0))
            mappings.Add(New FieldMapping("LanguageCode", "LANGUAGECD", True, "String", DataType.String, 2))
            mappings.Add(New FieldMapping("AnswerCode", "ANSWERCD", False, "String", DataType.String, 2))
            mappings.Add(New FieldMapping("MemoText", "MEMOTEXT", False, "String", DataType.String, 4000))

            ' The audit columns carry the shared InsertUser, InsertDate, UpdateUser and UpdateDate
            ' field kinds.
            mappings.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertUser))
            mappings.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.InsertDate))
            mappings.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateUser))
            mappings.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.UpdateDate))

            Return mappings

        End Function

#End Region

    End Class
End Namespace
