Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
''' <summary>
''' Reads answer counts from an agency-level view. Unlike the site-level mapping, it carries
''' QuestionText and AgencyName and has no ServiceSiteId.
''' </summary>
Public Class QuestionnaireAnswersAgencyListItemMapping
    Inherits Base.MappingBase

    ''' <summary>
    '''  Gets the Field Mappings for the database that map to the fields of QuestionnaireAnswersAgencyListItem
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim Mappings As New FieldMappings

        With Mappings
            ' The view name is spelled QUESTIONAIRE and must stay that way to match the database
            ' object. No mapping is passed True as the third argument, and CreateDate has no
            ' CreatedTimestamp field type.
            .TableName = "V_QUESTIONAIRE_SUMMARY_AGENCYWISE"

            'Mapping for 'QuestionNumber'
            .Add(New FieldMapping("QuestionNumber", "QUESTIONNBR", False, "Int32", DataType.Long, 0, FieldMapping.FieldTypeEnum.Value))

            'Mapping for 'AgencyID'
            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))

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

            'Mapping for 'AgencyName'
            .Add(New FieldMapping("AgencyName", "AGENCYNAME", False, "String", DataType.String, 50))

        End With
        Return Mappings
    End Function

End Class
End Namespace
