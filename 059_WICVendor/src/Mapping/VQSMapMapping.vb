Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    ''' <summary>
    ''' Maps VQSMAP rows, each tying a survey response tag to a table name and a column name.
    ''' </summary>
    Public Class VQSMapMapping
        Inherits MappingBase
        Public Shared Overloads Function GetMappings() As FieldMappings
            Dim fmMap As New FieldMappings

            With fmMap
                .TableName = "VQSMAP"
                'all table key columns need to be in here - the insert statement building functions all assume a single key field
                .Add(New FieldMapping("SurveyId", "SURVEYID", True, "Int32", DataType.int32, 0))
                ' SurveyId and ResponseTag are both flagged as key, so a tag appears once per
                ' survey. The width of 255 matches RESPONSETAG in VQSRESPONSE.
                .Add(New FieldMapping("ResponseTag", "RESPONSETAG", True, "String", DataType.varChar, 255))
                .Add(New FieldMapping("TableName", "TABLENAME", False, "String", DataType.varChar, 30))
                .Add(New FieldMapping("ColumnName", "COLUMNNAME", False, "String", DataType.varChar, 50))
                .Add(New FieldMapping("DisplaySequence", "DISPLAYSEQUENCE", False, "Int32", DataType.int32))
            End With

            Return fmMap
        End Function

    End Class

End Namespace
