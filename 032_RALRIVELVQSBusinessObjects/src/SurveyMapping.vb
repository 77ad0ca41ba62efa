' Builds a new column map for Survey on each call. It sets table VQSSURVEY, ten property-to-column
' pairs, a sequence generator for SurveyId and an ascending default sort on SurveyId.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Public Class SurveyMapping
   Inherits MappingBase

#Region " GetMappings "

   Public Shared Function GetMappings() As FieldMappings

      Dim vg As New ValueGenerator

      ' vqsgetnextval is called by the Sequence method on insert, for the sequence named SurveyId;
      ' the result goes to the SurveyId property.
      vg.By = ValueGenerator.Method.Sequence
      vg.Function = "vqsgetnextval"
      vg.Parameters.Add("Sequence", "SurveyId")
      vg.Parameters.Add("SurveyId", "")
      vg.On = ValueGenerator.Mode.Insert
      vg.OutputPropertyName = "SurveyId"

      Dim mappings As New FieldMappings
      Dim orderby As New OrderbyClause

      With mappings

         .TableName = "VQSSURVEY"
         ' The only column with the flag True and the only one given the generator.
         .Add(New FieldMapping("SurveyId", "SURVEYID", True, "Int32", DataType.Int32, 9, vg))
         .Add(New FieldMapping("Visibility", "VISIBILITY", False, "String", DataType.String, 7))
         .Add(New FieldMapping("Caption", "CAPTION", False, "String", DataType.String, 100))
         .Add(New FieldMapping("ClientEmailAddr", "CLIENTEMAILADDR", False, "String", DataType.String, 100))
         .Add(New FieldMapping("ExpirationDate", "EXPIRATIONDATE", False, "Date", DataType.Date))
         ' The property DttmPublished maps to PUBLISHEDDTTM, so the property and column names
         ' differ here.
         .Add(New FieldMapping("DttmPublished", "PUBLISHEDDTTM", False, "Date", DataType.Date))
         .Add(New FieldMapping("DeleteInd", "DELETEIND", False, "String", DataType.String, 1))
         .Add(New FieldMapping("ExternalId", "EXTERNALID", False, "String", DataType.String, 12))
         .Add(New FieldMapping("ArchivePath", "ARCHIVEPATH", False, "String", DataType.String, 4000))
         ' Two-character code column.
         .Add(New FieldMapping("SurveyTypeCd", "SURVEYTYPECD", False, "String", DataType.String, 2))

         'Default sort order for fetches
         orderby.Add("SurveyId", SortDirection.Ascending)
         mappings.OrderBy = orderby
      End With

      Return mappings

   End Function

#End Region

End Class
