' Maps the V_VENDORS_BY_COUNTY view to list item properties. Each property name is written exactly
' like its column name, in mixed case, and no field has the third argument True.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class VendorByCountyListItemMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mapping As New FieldMappings

        With mapping
            .TableName = "V_VENDORS_BY_COUNTY"

            ' These widths are the same as in the billing statement mapping: 6 for VendorId, 50
            ' for the name and address lines, 30 for the city and 9 for the ZIP code.
            .Add(New FieldMapping("VendorId", "VendorId", False, "String", DataType.String, 6))
            .Add(New FieldMapping("VendorName", "VendorName", False, "String", DataType.String, 50))
            .Add(New FieldMapping("PhysicalAddress1", "PhysicalAddress1", False, "String", DataType.String, 50))
            .Add(New FieldMapping("PhysicalAddress2", "PhysicalAddress2", False, "String", DataType.String, 50))
            .Add(New FieldMapping("PhysicalCity", "PhysicalCity", False, "String", DataType.String, 30))
            .Add(New FieldMapping("PhysicalZipCode", "PhysicalZipCode", False, "String", DataType.String, 9))
            .Add(New FieldMapping("MunicipalityId", "MunicipalityId", False, "String", DataType.String, 4))
            .Add(New FieldMapping("MunicipalityName", "MunicipalityName", False, "String", DataType.String, 30))
            .Add(New FieldMapping("PeerGroup", "PeerGroup", False, "String", DataType.String, 50))
            .Add(New FieldMapping("CountyCd", "CountyCd", False, "String", DataType.String, 3))
            .Add(New FieldMapping("CountyName", "CountyName", False, "String", DataType.String, 30))
            ' AmountOfFIRedeemed is the only numeric field, a Decimal with length 0. Every other
            ' field is a string.
            .Add(New FieldMapping("AmountOfFIRedeemed", "AmountOfFIRedeemed", False, "Decimal", DataType.Decimal, 0))
            ' MonthOfRedemption is a 6-character string, not a date, so it is read and written as
            ' text.
            .Add(New FieldMapping("MonthOfRedemption", "MonthOfRedemption", False, "String", DataType.String, 6))

        End With

        Return mapping
    End Function

End Class
End Namespace
