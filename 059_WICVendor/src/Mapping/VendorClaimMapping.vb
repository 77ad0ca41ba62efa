' Maps the VENDORCLAIM table. CLAIMID is the only field flagged True, and it is exposed under the
' property name VendorClaimID, the same name VendorClaimItemMapping uses. The audit columns at the
' end carry their FieldTypeEnum roles.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class VendorClaimMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mapping As New FieldMappings

        With mapping
            .TableName = "VENDORCLAIM"

            ' This field has no FieldTypeEnum tag, while CommunicationID in
            ' VendorCommunicationMapping carries the Sequence tag.
            .Add(New FieldMapping("VendorClaimID", "CLAIMID", True, "Int32", DataType.Decimal, 0))
            .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
            .Add(New FieldMapping("ClaimDate", "CLAIMDATE", False, "Date", DataType.DateTime, 0))
            ' ClaimAssessed is the one Decimal field in these mappings whose length is 6 instead
            ' of 0.
            .Add(New FieldMapping("ClaimAssessed", "CLAIMASSESSED", False, "Decimal", DataType.Decimal, 6))
            .Add(New FieldMapping("StaffMember", "STAFFMEMBER", False, "String", DataType.String, 20))
            .Add(New FieldMapping("ClaimReason", "CLAIMREASON", False, "String", DataType.String, 10))
            ' At 4000 characters, Note has the largest length given in these mappings.
            .Add(New FieldMapping("Note", "NOTE", False, "String", DataType.String, 4000))

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDttm", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDttm", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return mapping
    End Function

End Class
End Namespace
