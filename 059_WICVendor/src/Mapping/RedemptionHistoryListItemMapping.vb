' Maps rows of V_REDEMPTION_HISTORY, where each property name equals its column name, none is
' passed True in the third argument and no audit or update columns are mapped. CorporateParentId
' and NumFIRedeemed are tagged Nullable, while AmountOfFIRedeemed carries no tag.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.BusinessObjects

Namespace Mapping

    Public Class RedemptionHistoryListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase


        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            With mappings
                .TableName = "V_REDEMPTION_HISTORY"
                .Add(New FieldMapping("VendorId", "VendorId", False, "String", DataType.String, 6))
                ' CorporateParentId is the one field here with no counterpart in
                ' RedemptionHistoryItemMapping.
                .Add(New FieldMapping("CorporateParentId", "CorporateParentId", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Nullable))
                .Add(New FieldMapping("MonthOfRedemption", "MonthOfRedemption", False, "String", DataType.String, 6))
                .Add(New FieldMapping("NumFIRedeemed", "NumFIRedeemed", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Nullable))
                .Add(New FieldMapping("AmountOfFIRedeemed", "AmountOfFIRedeemed", False, "Decimal", DataType.Decimal, 0))

            End With

            Return mappings
        End Function

    End Class

End Namespace
