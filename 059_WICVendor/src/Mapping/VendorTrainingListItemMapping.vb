' Maps V_VENDOR_TRAINING_LISTITEMS onto a training list item through a FieldMappings built anew on
' each call. Unlike most mappings here, the column names are written in mixed case, and nearly all
' of them equal their property names.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class VendorTrainingListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim MyFieldMappings As New FieldMappings
            With MyFieldMappings
                .TableName = "V_VENDOR_TRAINING_LISTITEMS"

                .Add(New FieldMapping("VendorId", "VendorId", False, "String", DataType.String, 6))
                ' VendorName is the one property whose column differs from its name: it reads
                ' TradeName.
                .Add(New FieldMapping("VendorName", "TradeName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("PhysicalAddress1", "PhysicalAddress1", False, "String", DataType.String, 50))
                .Add(New FieldMapping("PhysicalAddress2", "PhysicalAddress2", False, "String", DataType.String, 50))
                ' StoreType and PeerGroup pass length 5 with DataType.Decimal, where other files
                ' pass 0 for numeric columns. Only PeerGroup is marked NullIfZero.
                .Add(New FieldMapping("StoreType", "StoreType", False, "Int32", DataType.Decimal, 5))
                .Add(New FieldMapping("PeerGroup", "PeerGroup", False, "Int32", DataType.Decimal, 5, FieldMapping.FieldTypeEnum.NullIfZero))
                .Add(New FieldMapping("Status", "Status", False, "String", DataType.String, 1))
                .Add(New FieldMapping("County", "County", False, "String", DataType.String, 3))
                .Add(New FieldMapping("City", "City", False, "String", DataType.String, 30))
                .Add(New FieldMapping("ZipCode", "ZipCode", False, "String", DataType.String, 9))
                .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.String, 3))
                .Add(New FieldMapping("StateCode", "StateCode", False, "String", DataType.String, 2))
            End With
            Return MyFieldMappings
        End Function
    End Class
End Namespace
