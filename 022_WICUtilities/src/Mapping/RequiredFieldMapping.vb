Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
''' <summary>
''' Column names here match the property names exactly and are mixed case, unlike the upper-case
''' columns of the other mappings.
''' </summary>
Public Class RequiredFieldMapping
    Inherits Base.MappingBase

    ''' <summary>Gets the Field Mappings for the database table REQUIREDFIELDS</summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim Mappings As New FieldMappings
        ' The ordering clause is filled first and attached to the mappings afterwards, giving
        ' DisplayText ascending as the table's default order.
        Dim Orderby As New OrderbyClause

        With Mappings
            ' FieldID is the only field passed True as the third argument. WICCategory,
            ' CertificationType and Required are 1-character string columns, and Required is
            ' mapped as a String, not as a Boolean like the 1-character flags in the dictionary
            ' tables.
            .TableName = "REQUIREDFIELDS"
            'REQUIREDFIELDS----------------------------------------------------------------------------------------

            'Mapping for 'FieldID'
            .Add(New FieldMapping("FieldID", "FieldID", True, "Int32", DataType.Long, 0))

            'Mapping for 'Feature'
            .Add(New FieldMapping("Feature", "Feature", False, "String", DataType.String, 25))

            'Mapping for 'WICCategory'
            .Add(New FieldMapping("WICCategory", "WICCategory", False, "String", DataType.String, 1))

            'Mapping for 'DisplayText'
            .Add(New FieldMapping("DisplayText", "DisplayText", False, "String", DataType.String, 50))

            'Mapping for 'CertificationType'
            .Add(New FieldMapping("CertificationType", "CertificationType", False, "String", DataType.String, 1))

            'Mapping for 'Required'
            .Add(New FieldMapping("Required", "Required", False, "String", DataType.String, 1))

            'Mapping for 'CreateUserId'
            .Add(New FieldMapping("CreateUserId", "CreateUserId", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreatedBy))

            'Mapping for 'CreateDttm'
            .Add(New FieldMapping("CreateDttm", "CreateDttm", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreatedTimestamp))

            'Mapping for 'ModifyUserId'
            .Add(New FieldMapping("ModifyUserId", "ModifyUserId", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifiedBy))

            'Mapping for 'ModifyDttm'
            .Add(New FieldMapping("ModifyDttm", "ModifyDttm", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifiedTimestamp))

            'Mapping for default Ordering of the table
            Orderby.Add("DisplayText", SortDirection.Ascending)
            .OrderBy = Orderby

        End With

        Return Mappings

    End Function

End Class
End Namespace
