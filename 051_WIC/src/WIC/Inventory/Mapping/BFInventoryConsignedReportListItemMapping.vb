' Builds the field mappings for BFInventoryConsignedReportListItem, one entry per property: the
' seven inherited from InventoryReportBase and the eight the item declares, all tied to the one
' TableName set here. The item's InitObject calls GetMappings and passes the result to
' FieldValues.Load.
#Region " Imports "

Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

#End Region

Namespace WIC.Inventory.Mapping
#Region " Code "

#Region " Mapping class, lives in Mappings folder "

Public Class BFInventoryConsignedReportListItemMapping
    Inherits MappingBase

    ''' <summary>
    ''' Overloads lets this Shared function stand beside any GetMappings in MappingBase; callers
    ''' reach it by the class name.
    ''' </summary>
    Public Overloads Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        ' A new FieldMappings is built on every call, so each caller gets a distinct object.
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        With mappings
            .TableName = "V_BF_INVENTORY_DETAIL_REPORTLISTITEMS"
            ' Here both name arguments are identical, and each type string pairs with its
            ' DataType: String with String, Int32 with Int32, and Date with DateTime.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ManufacturerName", "ManufacturerName", False, "String", DataType.String, 30))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Brand", "Brand", False, "String", DataType.String, 30))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BrandType", "BrandType", False, "String", DataType.String, 30))
            ' The two use fields carry a trailing 1, while the two descriptions carry 135 and the
            ' name fields carry 30.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubClassUseCode", "SubClassUseCode", False, "String", DataType.String, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubClassUseType", "SubClassUseType", False, "String", DataType.String, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubClassUseDescription", "SubClassUseDescription", False, "String", DataType.String, 135))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubClassTypeDescription", "SubClassTypeDescription", False, "String", DataType.String, 135))
            ' The ProductId, ConsignedDate, agency and service-site entries pass no trailing
            ' number, using the shorter constructor form; the unit counts pass 0.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProductId", "ProductId", False, "Int32", DataType.Int32))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ConsignedDate", "ConsignedDate", False, "Date", DataType.DateTime))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ConsignedUnits", "ConsignedUnits", False, "Int32", DataType.Int32, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UnitsOnHand", "UnitsOnHand", False, "Int32", DataType.Int32, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AgencyId", False, "String", DataType.String))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyName", "AgencyName", False, "String", DataType.String))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.String))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.String))
        End With

        Return mappings

    End Function

End Class


#End Region

#End Region

End Namespace
