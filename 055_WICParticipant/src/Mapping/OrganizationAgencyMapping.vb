' Maps ORGANIZATIONAGENCY rows, each carrying an OrganizationId and an AgencyId, plus the four
' audit columns shared with the other entity mappings.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.Security

Namespace Mapping

    Public Class OrganizationAgencyMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim oMappings As FieldMappings

            oMappings = New FieldMappings
            With oMappings
                .TableName = "ORGANIZATIONAGENCY"

                ' OrganizationId is the key and is also flagged vDBFieldTypeNonInsertNonUpdate. In
                ' OrganizationMapping, by contrast, the same column gets a ValueGenerator on
                ' create.
                .Add(New FieldMapping("OrganizationId", "ORGANIZATIONID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String))

                'audit fields
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.vDBFieldTypeCreateAuditUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeCreateAuditDateTime))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.vDBFieldTypeModifyAuditUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeModifyAuditDateTime))
            End With

            Return oMappings
        End Function

    End Class
End Namespace
