' Maps manufacturer brand type list items to the V_MANUFACTURERBRANDTYPE view, and GetMappings
' returns a new FieldMappings on each call.
Imports DRALENIA.BPDS.DataAccess
Namespace WIC.Inventory.Mapping
Public Class ManufacturerBrandTypeListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        Dim mapping As New FieldMappings
        With mapping
            .TableName = "V_MANUFACTURERBRANDTYPE"

            ' This entry is passed True as the key flag yet tagged FK, whereas the brand list view
            ' tags its Id as PK; TypeDescription and BrandName below use mixed-case column names.
            .Add(New FieldMapping("ManufacturerBrandTypeId", "MANUFACTURERBRANDTYPEID", True, "Int32", DataType.i_, 0, FieldMapping.FieldTypeEnum.FK))
            .Add(New FieldMapping("Name", "NAME", False, "String", DataType.s, 30))
            .Add(New FieldMapping("TypeDescription", "TypeDescription", False, "String", DataType.s, 30))
            .Add(New FieldMapping("BrandName", "BrandName", False, "String", DataType.s, 30))

        End With

        Return mapping
    End Function
End Class
End Namespace
