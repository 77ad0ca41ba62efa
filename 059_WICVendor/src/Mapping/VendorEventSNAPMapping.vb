' Builds the FieldMappings for the VENDORSNAP table. Each row ties a vendor to a SNAP action id
' and records the action and effective dates, an amount, a note, a permanent disqualification flag
' and audit columns.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class VendorEventSNAPMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim m As New FieldMappings

            With m

                .TableName = "VENDORSNAP"

                ' VendorSNAPId, the only field flagged True, uses the shorter constructor with no
                ' length and no FieldTypeEnum value, whereas the ids in most other mappings here
                ' pass NotPersistabled.
                .Add(New FieldMapping("VendorSNAPId", "VENDORSNAPID", True, "Int32", DataType.Decimal))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("SNAPActionId", "SNAPACTIONID", False, "String", DataType.String, 10))
                .Add(New FieldMapping("ActionDate", "ACTIONDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("EffectiveDate", "EFFECTIVEDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("EffectiveEndDate", "EFFECTIVEENDDATE", False, "Date", DataType.DateTime, 0))
                ' AmountCollected is typed Double over a Decimal column and marked ReferenceOnly.
                .Add(New FieldMapping("AmountCollected", "AMOUNTCOLLECTED", False, "Double", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReferenceOnly))
                .Add(New FieldMapping("Note", "NOTE", False, "String", DataType.String, 4000))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDateTime))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDateTime))
                ' The Boolean property is held in a one-character string column, the same pattern
                ' used for IsFoodBasketItem and IsActive in the other mappings.
                .Add(New FieldMapping("IsPermanentDisqualification", "ISPERMANENTDISQUALIFICATION", False, "Boolean", DataType.String, 1))

            End With

            Return m

        End Function


    End Class
End Namespace
