' Maps the VENDORLAASSOCIATION table to property names. Each call builds and returns a new
' FieldMappings, so a caller that adds to its copy leaves other callers' copies unchanged.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class VendorAgencyMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mapping As New FieldMappings

        With mapping
            .TableName = "VENDORLAASSOCIATION"
            ' VendorId and AgencyId are the only two fields with the third argument True. Their
            ' widths of 6 and 3 are the same ones VendorClinicAssociationMapping uses.
            .Add(New FieldMapping("VendorId", "VENDORID", True, "String", DataType.String, 6))
            .Add(New FieldMapping("AgencyId", "AGENCYID", True, "String", DataType.String, 3))
            ' This is a Boolean property over a one-character string column, while
            ' UpdateRecordCode below is a plain string.
            .Add(New FieldMapping("IsPrimaryAgency", "PRIMARYAGENCY", False, "Boolean", DataType.String, 1))
            .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return mapping
    End Function

End Class
End Namespace
