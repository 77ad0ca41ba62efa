Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class ReferenceTableMapping
    Inherits Base.MappingBase

    ''' <summary>
    '''    Gets the Field Mappings for the database that map to the fields of ReferenceTableListItem
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim Mappings As New FieldMappings

        With Mappings
            ' The Tablename property reads the REFERENCETABLECATALOGID column, the only field
            ' passed True as the third argument. ModifyDate has no ModifiedTimestamp field type
            ' here, unlike the audit columns of the other tables.
            .TableName = "REFERENCETABLECATALOG"
            'REFERENCETABLECATALOG----------------------------------------------------------------------------------------

            'Mapping for 'ReferenceTableCatalogListItem.Tablename'
            .Add(New FieldMapping("Tablename", "REFERENCETABLECATALOGID", True, "String", DataType.String, 40))

            'Mapping for 'ReferenceTableCatalogListItem.LastModified'
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0))

        End With

        Return Mappings

    End Function

End Class
End Namespace
