' Maps multi-use breast pump detail list rows to the V_MULTIUSE_BREASTPUMP_DETAIL_LIST view, all
' as strings, with no key flag and no PK or FK tag on any entry; GetMappings builds a new
' FieldMappings each call.
Imports DRALENIA.BPDS.DataAccess
Namespace WIC.Inventory.Mapping
Public Class MultiuseBreastpumpDetailListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        Dim mapping As New FieldMappings
        With mapping
            .TableName = "V_MULTIUSE_BREASTPUMP_DETAIL_LIST"


            .Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.s, 3))
            .Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.s, 50))
            .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.s, 3))
            .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.s, 50))
            .Add(New FieldMapping("BreastPumpId", "BreastPumpId", False, "String", DataType.s, 20))
            .Add(New FieldMapping("ManufacturerName", "ManufacturerName", False, "String", DataType.s, 30))
            .Add(New FieldMapping("Brand", "Brand", False, "String", DataType.s, 30))
            .Add(New FieldMapping("BrandType", "BrandType", False, "String", DataType.s, 30))
            ' These two properties map to columns named SubClassUse and SubClassType, sized 135,
            ' unlike the inventory report map, where the same property names bind to same-named
            ' columns of size 1.
            .Add(New FieldMapping("SubClassUseCode", "SubClassUse", False, "String", DataType.s, 135))
            .Add(New FieldMapping("SubClassUseType", "SubClassType", False, "String", DataType.s, 135))
            .Add(New FieldMapping("Status", "Status", False, "String", DataType.s, 1))
            ' InventoryStatus is sized 559, the widest field in this map.
            .Add(New FieldMapping("InventoryStatus", "InventoryStatus", False, "String", DataType.s, 559))

        End With

        Return mapping
    End Function
End Class
End Namespace
