Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
''' <summary>
''' Reads response counts by agency and site from V_RESPONSE_RATE, split into English and Spanish
''' columns. The properties are EnglishCount and SpanishCount, not English and Spanish.
''' </summary>
Public Class ResponseRateListItemMapping
    Inherits Base.MappingBase

    ''' <summary>
    '''  Gets the Field Mappings for the database that map to the fields of ResponseRateListItem
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim Mappings As New FieldMappings

        With Mappings
            ' No mapping is passed True as the third argument, and the agency and site identifiers
            ' are 3-character strings, as in the questionnaire summaries.
            .TableName = "V_RESPONSE_RATE"

            'Mapping for 'AgencyID'
            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))

            'Mapping for 'ServiceSiteID'
            .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))

            'Mapping for 'English'
            .Add(New FieldMapping("EnglishCount", "ENGLISHCOUNT", False, "Int32", DataType.Long, 0, FieldMapping.FieldTypeEnum.Value))

            'Mapping for 'Spanish'
            .Add(New FieldMapping("SpanishCount", "SPANISHCOUNT", False, "Int32", DataType.Long, 0, FieldMapping.FieldTypeEnum.Value))

        End With
        Return Mappings
    End Function

End Class
End Namespace
