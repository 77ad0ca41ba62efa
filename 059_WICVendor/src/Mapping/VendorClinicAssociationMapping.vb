' Maps the VENDORSSASSOCIATION table, which links a vendor to an agency and a service site.
' VendorId, AgencyId and ServiceSiteId are all flagged True in the third argument, one more field
' than in VendorAgencyMapping. The four audit fields use the same property names and FieldTypeEnum
' roles as that mapping.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class VendorClinicAssociationMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mapping As New FieldMappings

        With mapping
            .TableName = "VENDORSSASSOCIATION"
            .Add(New FieldMapping("VendorId", "VENDORID", True, "String", DataType.String, 6))
            .Add(New FieldMapping("AgencyId", "AGENCYID", True, "String", DataType.String, 3))
            ' ServiceSiteId is a 3-character string, the same width as AgencyId.
            .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", True, "String", DataType.String, 3))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return mapping
    End Function

End Class
End Namespace
