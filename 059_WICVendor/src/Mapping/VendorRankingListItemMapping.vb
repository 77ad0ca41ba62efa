' Describes how rows of V_VENDOR_RANKING_BY_CHECKS_REDEEMED map onto a vendor ranking list item.
' GetMappings builds a FieldMappings set that holds the view name and one FieldMapping per column,
' each pairing a property name with a column name, a type name, a DataType and a length. No entry
' sets the third constructor argument to True.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class VendorRankingListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim MyFieldMappings As New FieldMappings
            With MyFieldMappings
                .TableName = "V_VENDOR_RANKING_BY_CHECKS_REDEEMED"
                ' PEERGROUP is the only entry here marked NullIfZero. The redeemed count and
                ' amount further down carry no FieldTypeEnum marking.
                .Add(New FieldMapping("PeerGroupId", "PEERGROUP", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.NullIfZero))
                .Add(New FieldMapping("PeerGroupDescription", "DESCRIPTION", False, "String", DataType.String, 50))
                .Add(New FieldMapping("VendorName", "TRADENAME", False, "String", DataType.String, 50))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("PhysicalAddress1", "PHYSICALADDRESS1", False, "String", DataType.String, 50))
                .Add(New FieldMapping("PhysicalAddress2", "PHYSICALADDRESS2", False, "String", DataType.String, 50))
                .Add(New FieldMapping("PhysicalCity", "PHYSICALCITY", False, "String", DataType.String, 30))
                .Add(New FieldMapping("PhysicalStateCode", "PHYSICALSTATECD", False, "String", DataType.String, 2))
                .Add(New FieldMapping("PhysicalZipCode", "PHYSICALZIPCODE", False, "String", DataType.String, 9))
                .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("RedemptionMonth", "MONTHOFREDEMPTION", False, "String", DataType.String, 6))
                ' Both redeemed columns are DataType.Decimal with length 0. RedeemedChecks names
                ' Int32 as its object type and RedeemedAmount names Decimal, so the two differ
                ' only on the object side.
                .Add(New FieldMapping("RedeemedChecks", "NUMFIREDEEMED", False, "Int32", DataType.Decimal, 0))
                .Add(New FieldMapping("RedeemedAmount", "AMOUNTOFFIREDEEMED", False, "Decimal", DataType.Decimal, 0))

            End With
            Return MyFieldMappings
        End Function

    End Class

End Namespace
