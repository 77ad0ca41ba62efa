' Maps read-only result rows from the V_SURVEY_RESULTS view. Each row carries agency and site ids
' and names, a question number and text, an answer code, a respondent id, memo text, a language
' and a date. No column is flagged True and no sort is set, so row order is not fixed by this
' mapping.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class SurveyResultsListItemMapping : Inherits MappingBase

#Region "Mapping"

        Public Shared Function GetMappings() As FieldMappings
            Dim targetTable As String = "V_SURVEY_RESULTS"
            Dim mappings As New FieldMappings() With {.TableName = targetTable}

            mappings.Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
            mappings.Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))
            ' QuestionNumber is the only column here marked Nullable, whereas RespondentId below
            ' is a plain Int32.
            mappings.Add(New FieldMapping("QuestionNumber", "QUESTIONNBR", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Nullable))

            ' Several property names differ from their columns: QuestionText reads QUESTION,
            ' ClinicName reads SERVICESITENAME, and CreateDate reads CREATEDATE rather than the
            ' CREATEDTTM used by the tables.
            mappings.Add(New FieldMapping("QuestionText", "QUESTION", False, "String", DataType.String, 1000))
            mappings.Add(New FieldMapping("AnswerCd", "ANSWERCD", False, "String", DataType.String, 2))
            mappings.Add(New FieldMapping("RespondentId", "RESPONDENTID", False, "Int32", DataType.Int32, 0))
            mappings.Add(New FieldMapping("MemoText", "MEMOTEXT", False, "String", DataType.String, 4000))
            mappings.Add(New FieldMapping("LanguageCd", "LANGUAGECD", False, "String", DataType.String, 2))

            mappings.Add(New FieldMapping("CreateDate", "CREATEDATE", False, "Date", DataType.DateTime, 0))
            mappings.Add(New FieldMapping("AgencyName", "AGENCYNAME", False, "String", DataType.String, 50))
            mappings.Add(New FieldMapping("ClinicName", "SERVICESITENAME", False, "String", DataType.String, 50))

            Return mappings

        End Function

#End Region

    End Class
End Namespace
