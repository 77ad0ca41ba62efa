' Maps referral contact records to REFCONTACTAGENCY. GetMappings builds a new FieldMappings with
' four key-flagged columns (STATEWICID, REFERRALDATE, REFAGENCYID and STATELOCAL), the
' certification, agency and site columns, and four audit columns. Unlike the other mapping
' classes, this one does not inherit MappingBase. It also spells every type with its full
' namespace, because the file has no Imports.
Namespace Mapping

#Region "-------------------------- AgencyReferralContactMapping -------------------------------"

Public Class AgencyReferralContactMapping
    Public shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        With mappings
            .TableName = "REFCONTACTAGENCY"
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", True, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 8))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReferralDate", "REFERRALDATE", True, "Date", DRALENIA.BPDS.DataAccess.DataType.ftDate, 0))
            ' The identifier is both key-flagged and read-only, while the other three key columns
            ' carry no field type.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Identifier", "REFAGENCYID", True, GetType(Integer).Name, DRALENIA.BPDS.DataAccess.DataType.ftInteger, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftReadOnly)) '(3/8/2011): Changed from ftPrimaryKey to ftReadOnly to allow for insertion
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.ftDate, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AGENCYID", False, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 3))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteId", "SERVICESITEID", False, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 3))
            ' STATELOCAL is key-flagged even though it is listed after the non-key agency and site
            ' columns, so a row is identified by four columns rather than three.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateLocal", "STATELOCAL", True, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 3))
            'Auditing Fields
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftCreatedBy))
            ' The audit columns carry the created, created-by, modified and modified-by field
            ' types instead of being plain data fields. Their dates pass the literal "Date" as the
            ' type name rather than a GetType result.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.ftDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftCreated))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftModifiedBy))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.ftDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftModified))
        End With
        Return mappings
    End Function
End Class

#End Region

End Namespace
