' Builds the two-column mapping, LocationId and Description, for the V_INVENTORYLOCATION_CLINIC
' view on each call. No value generator or audit column is configured, and every mapping has False
' as its third argument.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Inventory.Mapping
    ''' <summary>
    ''' Maps the Locations and Clinics needed for the Inventory Location search DropDown
    ''' </summary>
    Public Class InventoryLocationClinicItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim maps As New FieldMappings


            With maps
                ' Only these two columns are mapped; no generator is set up.
                .TableName = "V_INVENTORYLOCATION_CLINIC"
                .Add(New FieldMapping( _
                    "LocationId", _
                    "LOCATIONID", _
                    False, _
                    "Int32", _
                    DataType.adInteger, 0, _
                    FieldMapping.FieldTypeEnum.Persistant))
                ' Description maps with the short overload as a varchar of up to 56 characters.
                .Add(New FieldMapping( _
                    "Description", _
                    "DESCRIPTION", _
                    False, _
                    "String", _
                    DataType.adVarChar, 56))

            End With

            Return maps
        End Function

    End Class
End Namespace
