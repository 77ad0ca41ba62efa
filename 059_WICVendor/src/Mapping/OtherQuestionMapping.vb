' Maps a vendor's answer to an "other" survey question onto OTHERQUESTIONRESPONSE. GetMappings
' returns a new FieldMappings with four entries: vendor, question, response text and survey.
Namespace Mapping
    Public Class OtherQuestionMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                .TableName = "OTHERQUESTIONRESPONSE"
                ' VendorId is the only entry with the Boolean argument set to True.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", True, "String", DRALENIA.BPDS.DataAccess.DataType.String, 6))
                ' The property VqsQuestionId reads the VQSOTHERQUESTIONID column, and VqsSurveyId
                ' reads SURVEYID, so the names differ from their columns.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VqsQuestionId", "VQSOTHERQUESTIONID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Response", "RESPONSE", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 4000))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VqsSurveyId", "SURVEYID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32))
            End With
            Return mappings
        End Function
    End Class
End Namespace
