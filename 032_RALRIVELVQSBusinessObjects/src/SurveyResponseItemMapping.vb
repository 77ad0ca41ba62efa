' Builds a new column map for SurveyResponseItem on each call. It sets table
' VQSSURVEYRESPONSEITEM, seven property-to-column pairs, an insert-time sequence generator for the
' id and an ascending default sort.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Public Class SurveyResponseItemMapping
	Inherits MappingBase

#Region " GetMappings "

  Public Shared Function GetMappings() As FieldMappings

     ' Uses the Sequence method via vqsgetnextval for the sequence named SurveyResponseItemId; the
     ' value goes to the SurveyResponseItemId property on insert.
     Dim vg As New ValueGenerator

     vg.By = ValueGenerator.Method.Sequence
     vg.Function = "vqsgetnextval"
     vg.Parameters.Add("Sequence", "SurveyResponseItemId")
     vg.Parameters.Add("SurveyResponseItemId", "")
     vg.On = ValueGenerator.Mode.Insert
     vg.OutputPropertyName = "SurveyResponseItemId"

     Dim mappings As New FieldMappings
     Dim orderby As New OrderbyClause

     With mappings

              .TableName = "VQSSURVEYRESPONSEITEM"
              ' Only the id column has the flag True and the generator.
              .Add(New FieldMapping("SurveyResponseItemId", "SURVEYRESPONSEITEMID", True, "Int32", DataType.Int32, 9, vg))
              .Add(New FieldMapping("SurveyResponseId", "SURVEYRESPONSEID", False, "Int32", DataType.Int32, 9))
              .Add(New FieldMapping("SurveyId", "SURVEYID", False, "Int32", DataType.Int32, 9))
              .Add(New FieldMapping("ResponseType", "RESPONSETYPE", False, "String", DataType.String, 50))
              .Add(New FieldMapping("ResponseTag", "RESPONSETAG", False, "String", DataType.String, 255))
              ' ResponseValue is limited to 50 characters, while ResponseTag allows 255.
              .Add(New FieldMapping("ResponseValue", "RESPONSEVALUE", False, "String", DataType.String, 50))
              .Add(New FieldMapping("ReadOnlyCd", "READONLYCD", False, "String", DataType.String, 3))


              'Default sort order for fetches
              orderby.Add("SurveyResponseItemId", SortDirection.Ascending)
              ' The sort is ascending by SurveyResponseItemId, so fetched items come back in id
              ' order.
              mappings.OrderBy = orderby
           End With


     Return mappings

  End Function

#End Region

End Class
