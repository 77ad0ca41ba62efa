' Builds a new field map for table VQSQUESTION on each call, linking every Question property to
' its column with a type and length. Unlike InvitationMapping, no column has a value generator.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Public Class QuestionMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings
        Dim orderby As New OrderbyClause
        With mappings
            .TableName = "VQSQUESTION"
            ' SurveyId and QuestionId are the only mappings passed True as the third argument, and
            ' they are also the two sort columns.
            .Add(New FieldMapping("SurveyId", "SURVEYID", True, "Int32", DataType.Decimal, 9))
            .Add(New FieldMapping("QuestionId", "QUESTIONID", True, "Int32", DataType.Decimal, 9))
            .Add(New FieldMapping("Caption", "CAPTION", False, "String", DataType.String, 100))
            .Add(New FieldMapping("IsRequired", "ISREQUIRED", False, "String", DataType.String, 3))
            .Add(New FieldMapping("ResponseType", "RESPONSETYPE", False, "String", DataType.String, 50))
            .Add(New FieldMapping("ResponseTag", "RESPONSETAG", False, "String", DataType.String, 255))
            .Add(New FieldMapping("RegEx", "REGEX", False, "String", DataType.String, 100))
            .Add(New FieldMapping("MinValue", "MINVALUE", False, "String", DataType.String, 25))
            .Add(New FieldMapping("MaxValue", "MAXVALUE", False, "String", DataType.String, 25))
            '--- end of element mapping ---
            orderby.Add("SurveyId", SortDirection.Ascending)
            orderby.Add("QuestionId", SortDirection.Ascending)
            mappings.OrderBy = orderby
        End With
        Return mappings
    End Function
End Class
