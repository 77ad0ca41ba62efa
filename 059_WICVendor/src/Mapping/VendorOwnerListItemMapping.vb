' Builds, on each call, a fresh FieldMappings that ties four vendor-owner properties to columns of
' the V_VENDOR_OWNERS view, with every field flagged False.
Imports DRALENIA.BPDS.DataAccess
Namespace Mapping
    Public Class VendorOwnerListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
        Public Shared Function GetMappings() As FieldMappings
            Dim fms As FieldMappings = New FieldMappings
            With fms
                .TableName = "V_VENDOR_OWNERS"
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.Char, 6))
                .Add(New FieldMapping("OwnerName1", "OWNERNAME1", False, "String", DataType.Char, 50))
                .Add(New FieldMapping("OwnerName2", "OWNERNAME2", False, "String", DataType.Char, 25))
                ' CreateDate reads CREATEDTTM without a FieldTypeEnum argument, unlike the same
                ' column in the price mappings.
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DTTM, 0))
            End With
            Return fms
        End Function
    End Class
End Namespace
