' Maps manufacturer brand list items to the V_MANUFACTURERBRAND view through the shared
' GetMappings, which builds a new FieldMappings on each call.
Imports DRALENIA.BPDS.DataAccess
Namespace WIC.Inventory.Mapping
Public Class ManufacturerBrandListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        Dim mapping As New FieldMappings
        With mapping
            .TableName = "V_MANUFACTURERBRAND"

            ' This is the only entry passed True and tagged PK, and it has no ValueGenerator,
            ' unlike the MANUFACTURERBRAND table map.
            .Add(New FieldMapping("ManufacturerBrandId", "MANUFACTURERBRANDID", True, "Int32", DataType.i_, 0, FieldMapping.FieldTypeEnum.PK))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.s, 30))
            .Add(New FieldMapping("Name", "NAME", False, "String", DataType.s, 30))
            .Add(New FieldMapping("ManufacturerId", "MANUFACTURERID", False, "Int32", DataType.i_, 0, FieldMapping.FieldTypeEnum.FK))

        End With

        Return mapping
    End Function
End Class
End Namespace
