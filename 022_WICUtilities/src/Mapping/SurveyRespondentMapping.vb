' Maps SurveyRespondent rows keyed on RespondentId and SurveyId, each holding a language, an
' agency and a site. A ValueGenerator is attached to the RespondentId column so that its value
' comes from the GetNextValue stored procedure when a row is inserted.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class SurveyRespondentMapping : Inherits MappingBase

#Region "Mapping"

        Public Shared Function GetMappings() As FieldMappings
            Dim targetTable As String = "SurveyRespondent"
            Dim mappings As New FieldMappings() With {.TableName = targetTable}

            'primary key
            Dim keygencolumns As New ValueGenerator With {.By = ValueGenerator.Method.StoredProcedure, .Function = "GetNextValue", .On = ValueGenerator.Mode.InsertOnly, .OutputPropertyName = "RespondentId"}
            keygencolumns.Parameters.Add("keycode", "SurveyRespondent")
            ' The user name is read from the thread's current principal when GetMappings runs, not
            ' when a row is saved, so a mapping built earlier keeps the name of the principal that
            ' built it.
            keygencolumns.Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            keygencolumns.Parameters.Add("RespondentId", "")

            ' Passing keygencolumns as the last argument links the generator to this column.
            ' SurveyId, the other key, has no generator, so the caller must set it.
            mappings.Add(New FieldMapping("RespondentId", "RESPONDENTID", True, "Int32", DataType.Int32, 0, keygencolumns))
            mappings.Add(New FieldMapping("SurveyId", "SURVEYID", True, "Int32", DataType.Int32, 0))

            mappings.Add(New FieldMapping("LanguageCode", "LANGUAGECD", False, "String", DataType.String, 2))
            mappings.Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
            mappings.Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))

            mappings.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertUser))
            mappings.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.InsertDate))
            mappings.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateUser))
            mappings.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.UpdateDate))

            Return mappings

        End Function

#End Region

    End Class
End Namespace
