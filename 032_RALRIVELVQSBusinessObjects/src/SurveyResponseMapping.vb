' Builds a new column map for SurveyResponse on each call. It sets table VQSSURVEYRESPONSE, six
' property-to-column pairs and an insert-time sequence generator for SurveyResponseId.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Public Class SurveyResponseMapping
	Inherits MappingBase

#Region " GetMappings "

  Public Shared Function GetMappings() As FieldMappings

     ' vqsgetnextval is called with the Sequence method for the sequence named SurveyResponseId;
     ' the output goes to SurveyResponseId on insert.
     Dim vg As New ValueGenerator

     vg.By = ValueGenerator.Method.Sequence
     vg.Function = "vqsgetnextval"
     vg.Parameters.Add("Sequence", "SurveyResponseId")
     vg.Parameters.Add("SurveyResponseId", "")
     vg.On = ValueGenerator.Mode.Insert
     vg.OutputPropertyName = "SurveyResponseId"

     Dim mappings As New FieldMappings
     Dim orderby As New OrderbyClause

     With mappings

              .TableName = "VQSSURVEYRESPONSE"
              ' Only the id column has the flag True and the generator.
              .Add(New FieldMapping("SurveyResponseId", "SURVEYRESPONSEID", True, "Int32", DataType.Int32, 9, vg))
              .Add(New FieldMapping("SurveyId", "SURVEYID", False, "Int32", DataType.Int32, 9))
              .Add(New FieldMapping("InviteeEmailAddr", "INVITEEEMAILADDR", False, "String", DataType.String, 100))
              .Add(New FieldMapping("Status", "STATUS", False, "String", DataType.String, 1))
              .Add(New FieldMapping("DttmStarted", "STARTEDDTTM", False, "Date", DataType.Date))
              .Add(New FieldMapping("DttmCompleted", "COMPLETEDDTTM", False, "Date", DataType.Date))

              'Default sort order for fetches
              orderby.Add("SurveyId", SortDirection.Ascending)
              ' The sort is by SurveyId, not by the response id, so responses group by survey;
              ' their order within one survey is not set here.
              mappings.OrderBy = orderby
           End With


     Return mappings

  End Function

#End Region

End Class
