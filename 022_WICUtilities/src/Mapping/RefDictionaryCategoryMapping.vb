' Maps the columns of REFDICTIONARYCATEGORY to members through a shared GetMappings. On each call
' it builds a new FieldMappings, sets the table name and adds nine entries.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class RefDictionaryCategoryMapping
    Inherits Base.MappingBase

    ''' <summary>Gets the Field Mappings for the database table REFDICTIONARYCATEGORY</summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim Mappings As New FieldMappings

        With Mappings
            ' Category is the only entry passed True as the third argument. StateDefined is given
            ' type name "Boolean" but DataType.String with length 1, so the column side is a
            ' single character.
            .TableName = "REFDICTIONARYCATEGORY"
            'REFDICTIONARYCATEGORY----------------------------------------------------------------------------------------

            'Mapping for 'Category'
            .Add(New FieldMapping("Category", "CATEGORY", True, "String", DataType.String, 20))

            'Mapping for 'Description'
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 135))

            'Mapping for 'StateDefined'
            .Add(New FieldMapping("StateDefined", "STATEDEFINED", False, "Boolean", DataType.String, 1))

            'Mapping for 'ValueType'
            .Add(New FieldMapping("ValueType", "VALUETYPE", False, "String", DataType.String, 1))

            'Mapping for 'ValueLength'
            .Add(New FieldMapping("ValueLength", "VALUELENGTH", False, "Int32", DataType.Long, 0, FieldMapping.FieldTypeEnum.Value))

            'Mapping for 'CreateUserId'
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreatedBy))

            'Mapping for 'CreateDateTime'
            .Add(New FieldMapping("CreateDateTime", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreatedTimestamp))

            'Mapping for 'ModifyUserId'
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifiedBy))

            'Mapping for 'ModifyDateTime'
            .Add(New FieldMapping("ModifyDateTime", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifiedTimestamp))

        End With

        ' The four audit entries carry the CreatedBy, CreatedTimestamp, ModifiedBy and
        ' ModifiedTimestamp field types. The timestamp members are named CreateDateTime and
        ' ModifyDateTime, which differ from their CREATEDTTM and MODIFYDTTM columns.
        Return Mappings

    End Function

End Class
End Namespace
