' Maps the same response columns as OtherQuestionMapping, without the survey id but with a
' question caption. GetMappings returns a new FieldMappings over two tables.
Namespace Mapping
    Public Class OtherQuestionWithCaptionMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                ' TableName lists two comma-separated tables, and none of the column names below
                ' carries a table prefix.
                .TableName = "OTHERQUESTIONRESPONSE, VQSQUESTION"
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", True, "String", DRALENIA.BPDS.DataAccess.DataType.String, 6))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VqsQuestionId", "VQSOTHERQUESTIONID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Response", "RESPONSE", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 4000))
                ' CAPTION is the only column here that OtherQuestionMapping does not map, and it
                ' holds up to 100 characters.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Caption", "CAPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 100))
            End With
            Return mappings
        End Function
    End Class
End Namespace
