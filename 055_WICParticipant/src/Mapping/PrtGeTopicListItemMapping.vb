' Describes five fields of V_PARTICIPANTSUMMARY_GROUP_EDUCATION_TOPICS for a participant's
' StateWicId, and sets a three-field sort on the mappings' OrderBy list. No field passes True as
' the flag, has a generator or carries an audit tag.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS

Namespace Mapping
Public Class PrtGeTopicListItemMapping
   Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings

        ' note that there is an underscore at the end, then mappings get initialized
        Dim mappings As New FieldMappings _
            With {.TableName = "V_PARTICIPANTSUMMARY_GROUP_EDUCATION_TOPICS"}

        Dim orderByClause As New OrderbyClause

        mappings.Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataAccess.DataType.String, 8))

        mappings.Add(New FieldMapping("ContactDate", "ContactDate", False, "Date", DataAccess.DataType.Date, 0))

        ' TopicCD is an Int32 field but passes a length of 5 and no field type tag.
        mappings.Add(New FieldMapping("TopicCD", "TopicCD", False, "Int32", DataAccess.DataType.Int32, 5))

        mappings.Add(New FieldMapping("Description", "Description", False, "String", DataAccess.DataType.String, 60))

        ' CONTACTMETHOD uses the same upper-case string for the property name and the column name.
        mappings.Add(New FieldMapping("CONTACTMETHOD", "CONTACTMETHOD", False, "String", DataAccess.DataType.String, 1))

        ' Sort fields.
        With mappings.OrderBy
            ' The entries are added in sequence: CONTACTMETHOD first, then ContactDate, then
            ' Description, so topics with the same contact method are listed together.
            .Add("CONTACTMETHOD")
            .Add("ContactDate")
            .Add("Description")

            ' Done.
        End With

        Return mappings
    End Function

End Class
End Namespace
