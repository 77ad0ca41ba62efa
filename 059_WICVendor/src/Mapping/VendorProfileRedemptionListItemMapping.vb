' Builds, on each call, a fresh FieldMappings linking vendor-profile redemption history properties
' to the V_VENDORPROFILE_REDEMPTION_HISTORY view. Every field is flagged False, and only the
' amount field carries a FieldTypeEnum.
Namespace Mapping
    Public Class VendorProfileRedemptionListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim FMS As New DRALENIA.BPDS.DataAccess.FieldMappings
            With FMS
                .TableName = "V_VENDORPROFILE_REDEMPTION_HISTORY"
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 6))
                ' MonthOfRedemption is a six-character string, matching the RedemptionDate mapping
                ' of the same column in VendorParticipantRatioMapping.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MonthOfRedemption", "MONTHOFREDEMPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 6))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DTTM, 0))
                ' TotalAmountRedeemed is tagged CalculatedField and reads the TOTALAMTREEDEMED
                ' column.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TotalAmountRedeemed", "TOTALAMTREEDEMED", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CalculatedField))
            End With
            Return FMS
        End Function
    End Class
End Namespace
