' Maps rows of V_VENDOR_PENDING_PRICELISTITEMS to pending price-list item properties. GetMappings
' creates a new FieldMappings per call, names the view and adds eight mappings in a fixed order.
' Each mapping is flagged False and none passes a FieldTypeEnum argument.
Namespace Mapping
    Public Class VendorPendingPriceListItemsMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim FMS As New DRALENIA.BPDS.DataAccess.FieldMappings
            With FMS
                .TableName = "V_VENDOR_PENDING_PRICELISTITEMS"
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VendorId", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 6))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TradeName", "TradeName", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 50))
                ' The properties PhysicalAddressone and PhysicalAddresstwo read the columns
                ' PhysicalAddress1 and PhysicalAddress2, so a lookup by property name must use the
                ' spelling on the left.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalAddressone", "PhysicalAddress1", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalAddresstwo", "PhysicalAddress2", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalCity", "PhysicalCity", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 30))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalZipcode", "PhysicalZipCode", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 9))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TelePhone", "TelePhone", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 10))
                ' PriceListDate is the only Date field here, so it is the only mapping with length
                ' 0; the Char fields range from 6 to 50 characters.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PriceListDate", "PricelistDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DTTM, 0))
            End With

            Return FMS
        End Function
    End Class
End Namespace
