Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
''' <summary>
''' State-wide answer counts. Rows carry no AgencyId or ServiceSiteId, only QuestionNumber and
''' QuestionText alongside the counts.
''' </summary>
Public Class QuestionnaireAnswersStateListItemMapping
    Inherits Base.MappingBase

    ''' <summary>
    '''  Gets the Field Mappings for the database that map to the fields of QuestionnaireAnswersStateListItem
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim Mappings As New FieldMappings

        With Mappings
            ' As in the other summary views, no mapping is passed True as the third argument, and
            ' CreateDate is a plain Date rather than a CreatedTimestamp field.
            .TableName = "V_QUESTIONAIRE_SUMMARY_STATEWISE"

            'Mapping for 'QuestionNumber'
            .Add(New FieldMapping("QuestionNumber", "QUESTIONNBR", False, "Int32", DataType.Long, 0, FieldMapping.FieldTypeEnum.Value))

            'Mapping for 'QuestionText'
            .Add(New FieldMapping("QuestionText", "QUESTION", False, "String", DataType.String, 1000))

            'Mapping for 'YesCount'
            .Add(New FieldMapping("YesCount", "YCOUNT", False, "Int32", DataType.Long, 0))

            'Mapping for 'NoCount'
            .Add(New FieldMapping("NoCount", "NCOUNT", False, "Int32", DataType.Long, 0))

            'Mapping for 'UnsureCount'
            .Add(New FieldMapping("UnsureCount", "UCOUNT", False, "Int32", DataType.Long, 0))

            'Mapping for 'NoResponses'
            .Add(New FieldMapping("NoResponses", "NORESPONSE", False, "Int32", DataType.Long, 0))

            'Mapping for 'CreateDate'
            .Add(New FieldMapping("CreateDate", "CREATEDATE", False, "Date", DataType.DateTime, 0))

        End With
        Return Mappings
    End Function

End Class
End Namespace
