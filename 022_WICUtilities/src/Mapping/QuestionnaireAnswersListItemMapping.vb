Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
''' <summary>
''' Reads answer counts by agency and service site. Both identifiers are 3-character strings, and no
''' question text is mapped.
''' </summary>
Public Class QuestionnaireAnswersListItemMapping
    Inherits Base.MappingBase

    ''' <summary>
    '''  Gets the Field Mappings for the database that map to the fields of QuestionnaireAnswersListItem
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim Mappings As New FieldMappings

        With Mappings
            ' The view name keeps the spelling QUESTIONAIRE. The count columns are typed "Int32"
            ' but bound as DataType.Long, the same pairing the agency and state summaries use.
            .TableName = "V_QUESTIONAIRE_SUMMARY"

            'Mapping for 'QuestionNumber'
            .Add(New FieldMapping("QuestionNumber", "QUESTIONNBR", False, "Int32", DataType.Long, 0, FieldMapping.FieldTypeEnum.Value))

            'Mapping for 'AgencyID'
            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))

            'Mapping for 'ServiceSiteID'
            .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))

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
