' Maps the V_VENDORLISTING view to summary fields for listing vendors: the id, peer group, trade
' name, physical address, current status, and reinstatement and termination dates. No field is
' flagged True, and no sort order is set.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.ValueGenerator

Namespace Mapping
    Public Class VendorListingMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim m As New FieldMappings

            With m

                .TableName = "V_VENDORLISTING"
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                ' Peergroup is the only field here marked ReferenceOnly.
                .Add(New FieldMapping("Peergroup", "PEERGROUP", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReferenceOnly))
                ' The VendorName property reads the TRADENAME column.
                .Add(New FieldMapping("VendorName", "TRADENAME", False, "String", DataType.String, 50))
                .Add(New FieldMapping("PhysicalAddress1", "PHYSICALADDRESS1", False, "String", DataType.String, 50))
                .Add(New FieldMapping("PhysicalCity", "PHYSICALCITY", False, "String", DataType.String, 30))
                .Add(New FieldMapping("PhysicalStateCode", "PHYSICALSTATECD", False, "String", DataType.String, 2))
                ' Nine characters hold a five-digit ZIP code and its four-digit extension only
                ' when they are written without a hyphen, for example 123456789 rather than
                ' 12345-6789.
                .Add(New FieldMapping("PhysicalZipCode", "PHYSICALZIPCODE", False, "String", DataType.String, 9))
                .Add(New FieldMapping("CurrentStatus", "CURRENTSTATUS", False, "String", DataType.String, 1))
                .Add(New FieldMapping("ReinstateDate", "REINSTATEDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("TerminationDate", "TERMINATIONDATE", False, "Date", DataType.DateTime, 0))

            End With
            Return m


        End Function


    End Class
End Namespace
