' Builds the column map that ties the view V_VENDOR_FOODPRICES to four object properties.
' GetMappings creates a new FieldMappings on each call, names the view and adds one FieldMapping
' per column, so a caller can change the returned set without affecting later calls.
Namespace Mapping
    Public Class VendorPriceListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim fms As New DRALENIA.BPDS.DataAccess.FieldMappings
            With fms
                .TableName = "V_VENDOR_FOODPRICES"
                ' Only VendorId is flagged True here. In VENDORPRICELIST, PriceListDate is flagged
                ' together with it.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", True, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 6))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PriceListDate", "PRICELISTDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DTTM, 0))
                ' StaffMember is the view's USERID column.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StaffMember", "USERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20))
                ' LastUpdatedDate uses the same mixed-case name for the property and the column,
                ' unlike the upper-case columns above. Like the other DTTM entry, it passes width
                ' 0.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LastUpdatedDate", "LastUpdatedDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DTTM, 0))
            End With
            Return fms
        End Function
    End Class
End Namespace
