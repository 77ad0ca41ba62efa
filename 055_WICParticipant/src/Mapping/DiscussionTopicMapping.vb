' Maps a discussion topic record to the DISCUSSIONTOPIC table through four fields. All four pass
' True as the third argument, the flag the other mappings give their primary key fields, and there
' are no audit or data columns. GetMappings builds and returns a new FieldMappings on each call.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class DiscussionTopicMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                .TableName = "DISCUSSIONTOPIC"

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ContactDate", "CONTACTDATE", True, "Date", DataType.Date, 0))
                ' ContactMethodCode reads CONTACTMETHOD and TopicCode reads TOPIC, so property and
                ' column names differ here.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ContactMethodCode", "CONTACTMETHOD", True, "String", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TopicCode", "TOPIC", True, "String", DataType.String, 2))

            End With
            Return mappings
        End Function
    End Class
End Namespace
