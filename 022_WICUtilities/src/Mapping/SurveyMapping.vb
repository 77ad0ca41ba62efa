' Maps the SURVEY table, one row per survey identified by an Int32 SurveyId flagged True. Each row
' holds a title of up to 1000 characters, a start date, an end date and the four audit columns.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping
    Public Class SurveyMapping : Inherits MappingBase

#Region "Mapping"

        Public Shared Function GetMappings() As FieldMappings
            Dim targetTable As String = "SURVEY"
            Dim mappings As New FieldMappings() With {.TableName = targetTable}

            ' The lengths here differ from the audit columns: SurveyId passes 9 and the two dates
            ' pass 8, where the audit dates pass 0.
            mappings.Add(New FieldMapping("SurveyId", "SURVEYID", True, "Int32", DataType.Int32, 9))

            mappings.Add(New FieldMapping("Title", "TITLE", False, "String", DataType.String, 1000))
            mappings.Add(New FieldMapping("StartDate", "STARTDATE", False, "Date", DataType.DateTime, 8))
            mappings.Add(New FieldMapping("EndDate", "ENDDATE", False, "Date", DataType.DateTime, 8))

            ' The audit columns are tagged with the shared field kinds.
            mappings.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertUser))
            mappings.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.InsertDate))
            mappings.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateUser))
            mappings.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.UpdateDate))


            Return mappings

        End Function

#End Region


    End Class
End Namespace
