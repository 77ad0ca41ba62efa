' Maps state referral contacts to the REFCONTACTSTATE table, building a new FieldMappings on each
' GetMappings call. StateWicId, ReferralDate, Identifier and StateLocal are the entries passed
' True. The remaining entries are certification date, agency and site details plus the four audit
' columns.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class StateReferralContactMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings

        Dim map As New FieldMappings
        With map
            .TableName = "REFCONTACTSTATE"
            .Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
            .Add(New FieldMapping("ReferralDate", "REFERRALDATE", True, "Date", DataType.Date, 0))
            ' Identifier reads REFAGENCYID, the same column the REFAGENCYSTATE maps use for their
            ' Identifier, and is marked Not_Updated here as well.
            .Add(New FieldMapping("Identifier", "REFAGENCYID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Not_Updated))
            .Add(New FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.Date, 0))
            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
            .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))
            ' StateLocal is passed True even though it follows entries that are not, so the True
            ' entries are not grouped at the top of this map.
            .Add(New FieldMapping("StateLocal", "STATELOCAL", True, "String", DataType.String, 3))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDttm))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDttm))
        End With

        Return map
    End Function

End Class
End Namespace
