' Maps a clinic referral record onto REFCONTACTCLINIC. It ties a participant's StateWicId and
' referral date to a REFAGENCYID, records the agency and site, and adds the four audit columns.
' Each call to GetMappings builds and returns a new collection.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class ClinicReferralContactMapping

        Public Shared Function GetMappings() As DataAccess.FieldMappings
            Dim mappings As New DataAccess.FieldMappings
            With mappings

                .TableName = "REFCONTACTCLINIC"


                ' StateWicId, ReferralDate, Identifier and StateLocal are the four fields passed
                ' True as the third argument. Of these, only Identifier is also tagged Key.
                .Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
                .Add(New FieldMapping("ReferralDate", "REFERRALDATE", True, "Date", DataType.Date, 0))
                .Add(New FieldMapping("Identifier", "REFAGENCYID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Key))

                ' CertStartDate is a plain Date field, with neither the True flag nor a field
                ' type.
                .Add(New FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.Date, 0))

                'BR: Must be a Clinic.
                .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
                ' AgencyId and ServiceSiteId use the same 3-character lengths as the
                ' REFAGENCYCLINIC mappings, so values copied from a clinic reference fit.
                .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))

                .Add(New FieldMapping("StateLocal", "STATELOCAL", True, "String", DataType.String, 3))

                ' These four columns carry the CreateUser, CreateDate, UpdateUser and UpdateDate
                ' field types, which sets them apart from ordinary data fields.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.UpdateDate))

            End With

            Return mappings

        End Function

    End Class


End Namespace
