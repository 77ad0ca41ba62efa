' Maps the VENDORCLAIMITEM table. VendorClaimID and ViolationID are both flagged True in the third
' argument, the same way the association tables flag their paired IDs. The four audit fields at
' the end carry the FieldTypeEnum roles for create and modify user and date.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class VendorClaimItemMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mapping As New FieldMappings

        With mapping
            .TableName = "VENDORCLAIMITEM"

            ' VendorClaimMapping uses the same property name VendorClaimID, but here it reads the
            ' column VENDORCLAIMID.
            .Add(New FieldMapping("VendorClaimID", "VENDORCLAIMID", True, "Int32", DataType.Decimal, 0))
            .Add(New FieldMapping("ViolationID", "VIOLATIONID", True, "Int32", DataType.Decimal, 0))
            .Add(New FieldMapping("ClaimDate", "CLAIMDATE", False, "Date", DataType.DateTime, 0))

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDttm", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDttm", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return mapping
    End Function

End Class
End Namespace
