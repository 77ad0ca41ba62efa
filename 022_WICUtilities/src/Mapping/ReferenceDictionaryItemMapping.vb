' Maps the columns of REFERENCEDICTIONARY to members of a reference dictionary item. The shared
' GetMappings builds a new FieldMappings on each call, sets the table name and adds twelve entries
' in a fixed order, with no state kept between calls.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class ReferenceDictionaryItemMapping
    Inherits Base.MappingBase

    ''' <summary>Gets the Field Mappings for the database table REFERENCEDICTIONARY</summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim Mappings As New FieldMappings

        With Mappings
            ' Category and ExternalId are both passed True as the third argument. In
            ' REFDICTIONARYCATEGORY only Category is.
            .TableName = "REFERENCEDICTIONARY"
            'REFERENCEDICTIONARY----------------------------------------------------------------------------------------

            'Mapping for 'ReferenceDictionary.Category'
            .Add(New FieldMapping("Category", "CATEGORY", True, "String", DataType.String, 20))

            'Mapping for 'ReferenceDictionary.ExternalId'
            .Add(New FieldMapping("ExternalId", "EXTERNALID", True, "String", DataType.String, 10))

            'Mapping for 'ReferenceDictionary.Description'
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 135))

            'Mapping for 'ReferenceDictionary.SortValue'
            .Add(New FieldMapping("SortValue", "SORTVALUE", False, "Int32", DataType.Long, 0))

            'Mapping for 'ReferenceDictionary.Active'
            .Add(New FieldMapping("IsActive", "ACTIVE", False, "Boolean", DataType.String, 1))

            'Mapping for 'ReferenceDictionary.SystemDefined'
            .Add(New FieldMapping("IsSystemDefined", "SYSTEMDEFINED", False, "Boolean", DataType.String, 1))

            'Mapping for 'ReferenceDictionary.UpdateRecord'
            .Add(New FieldMapping("UpdateRecord", "UPDATERECORD", False, "String", DataType.String, 1))

            'Mapping for 'ReferenceDictionary.CreateUserId'
            .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreatedBy))

            'Mapping for 'ReferenceDictionary.CreateDate'
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreatedTimestamp))

            'Mapping for 'ReferenceDictionary.ModifyUserId'
            .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifiedBy))

            'Mapping for 'ReferenceDictionary.ModifyDate'
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifiedTimestamp))

            'Mapping for 'ReferenceDictionary.Hidden'
            .Add(New FieldMapping("IsHidden", "HIDDEN", False, "Boolean", DataType.String, 1))

        End With

        ' Member names do not always match the column names or the comments above each Add.
        ' IsActive, IsSystemDefined and IsHidden map to ACTIVE, SYSTEMDEFINED and HIDDEN as
        ' one-character strings with type name "Boolean". CreateUser and ModifyUser map to
        ' CREATEUSERID and MODIFYUSERID. Renaming a member therefore means editing the first
        ' string of its Add, not the comment.
        Return Mappings

    End Function

End Class
End Namespace
