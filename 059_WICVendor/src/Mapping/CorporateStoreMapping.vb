' Maps the corporate-store columns of V_CORPORATE_STORES to object property names for the shared
' data-access library. Each call to GetMappings builds a new FieldMappings that holds one
' FieldMapping per column. Unlike most of the other mappings in this folder, it flags no field
' True in the third argument and has no audit columns.
#Region "Namespaces"

Imports DRALENIA.BPDS.DataAccess.Base

#End Region

#Region "CorporateStoreMapping Class"

Namespace Mapping

Public Class CorporateStoreMapping : Inherits MappingBase

    ''' <summary>
    ''' Builds a fresh list on every call, so a caller that changes its copy does not affect anyone
    ''' else's. The result is assigned to the function name, and VB returns that value at End
    ''' Function.
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fms As New DRALENIA.BPDS.DataAccess.FieldMappings
        With fms
            .TableName = "V_CORPORATE_STORES"
            ' Text fields pass only the two names and a size. Size 6 for the vendor ID recurs in
            ' every mapping in this folder that has one.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VendorId", , , , 6))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorName", "VendorName", , , , 50))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalAddress1", "PHYSICALADDRESS1", , , , 50))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalAddress2", "PHYSICALADDRESS2", , , , 50))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalCity", "PHYSICALCITY", , , , 30))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalZipCode", "PHYSICALZIPCODE", , , , 9))
            ' CorporateParentId and NumFIRedeemed are the only fields here that are tagged
            ' Searchable.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CorporateParentId", "CorporateParentId", , "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Searchable))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CorporareParentName", "CorporareParentName", , , , 50))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MonthOfRedemption", "MonthOfRedemption", , , , 6))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("NumFIRedeemed", "NumFIRedeemed", , "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Searchable))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AmountOfFIRedeemed", "AmountOfFIRedeemed", , "Decimal", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))

        End With
        GetMappings = fms
    End Function

End Class

End Namespace


#End Region
