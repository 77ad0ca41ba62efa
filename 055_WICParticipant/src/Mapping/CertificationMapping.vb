' Builds the full field list for the CERTCONTACT table, which is also the table used by the
' risk-factor list mapping. It covers certification dates, termination and ineligibility details,
' priorities, manual-certification flags, presence, residency and identification proofs, and audit
' stamps. A value generator is set up first and attached to the CertificationId mapping, so that
' on insert the id comes from the GetNextParticipantConsignmentId function. The generator is
' created anew each time GetMappings runs, so the machine id is read on every call.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class CertificationMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings
        ' The generator is filled in before the mappings so that it can be handed to the
        ' CertificationId FieldMapping below.
        Dim idGeneratorMethod As New DRALENIA.BPDS.ValueGenerator
        With idGeneratorMethod
            .By = DRALENIA.BPDS.ValueGenerator.Method.Function
            .Function = "GetNextParticipantConsignmentId"
            ' GetMachineId is called here and its result is stored as a parameter value for the
            ' function.
            .Parameters.Add("MachineId", WIC.Common.Utilities.GetMachineId)
            ' CertificationId is registered as a parameter with an empty value.
            .Parameters.Add("CertificationId", "")
            ' Mode.Insert ties the generator to inserts.
            .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            ' The output property is the same CertificationId that the key mapping below binds to
            ' CERTIFICATIONID.
            .OutputPropertyName = "CertificationId"
        End With

        With mappings
            .TableName = "CERTCONTACT"
            ' The generator is passed in place of a field type enum, which ties id generation to
            ' this column; this is also the only entry passed True as the third argument.
            .Add(New FieldMapping("CertificationId", "CERTIFICATIONID", True, "Int32", DataType.Int, 0, idGeneratorMethod))
            .Add(New FieldMapping("PregnancyId", "PREGNANCYID", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
            .Add(New FieldMapping("PostpartumId", "POSTPARTUMID", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
            .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.Chars, 8))
            .Add(New FieldMapping("StartDate", "CERTSTARTDATE", False, "Date", DataType.DbDate, 0))
            .Add(New FieldMapping("EffectiveDate", "CERTEFFECTIVEDATE", False, "Date", DataType.DbDate, 0))
            .Add(New FieldMapping("EndDate", "CERTENDDATE", False, "Date", DataType.DbDate, 0))
            .Add(New FieldMapping("TerminationDate", "CERTTERMDATE", False, "Date", DataType.DbDate, 0))
            .Add(New FieldMapping("TerminationReasonCode", "CERTTERMREASON", False, "String", DataType.Chars, 1))
            ' Boolean properties such as HasVocDocument, IsManualCertification and the later flags
            ' are stored in one-character Chars columns.
            .Add(New FieldMapping("HasVocDocument", "VOCDOCUMENT", False, "Boolean", DataType.Chars, 1))
            .Add(New FieldMapping("IneligibleDate", "CERTINELIGIBLEDATE", False, "Date", DataType.DbDate, 0))
            .Add(New FieldMapping("IneligibleReasonCode", "CERTINELIGIBLEREASON", False, "String", DataType.Chars, 1))
            .Add(New FieldMapping("AssignedPriorityCode", "CERTASSIGNEDPRIORITY", False, "String", DataType.Chars, 1))
            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.Chars, 3))
            .Add(New FieldMapping("IsManualCertification", "MANUALCERT", False, "Boolean", DataType.Chars, 1))
            .Add(New FieldMapping("ManualCertificationReasonCode", "MANUALCERTREASON", False, "String", DataType.Chars, 2))
            .Add(New FieldMapping("WicStatusCode", "CERTWICSTATUS", False, "String", DataType.Chars, 1))
            ' The audit fields are tagged with the CreateUser, CreateDate, ModifyUser and
            ' ModifyDate field types and bind to DTTM-suffixed date columns.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.Chars, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DbDate, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.Chars, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DbDate, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.Chars, 1))
            .Add(New FieldMapping("AssignedSubpriorityCode", "CERTASSIGNEDSUBPRIORITY", False, "String", DataType.Chars, 1))
            ' ClinicId is bound to the SERVICESITEID column, so the property name and the column
            ' name differ.
            .Add(New FieldMapping("ClinicId", "SERVICESITEID", False, "String", DataType.Chars, 3))
            .Add(New FieldMapping("ManualChecksWereIssued", "MANUALCHECKSISSUED", False, "Boolean", DataType.Chars, 1))
            .Add(New FieldMapping("IsPhysicallyPresent", "PHYSICALLYPRESENT", False, "Boolean", DataType.Chars, 1))
            .Add(New FieldMapping("CdcReportedDate", "CDCREPORTEDDT", False, "Date", DataType.DbDate, 0))
            .Add(New FieldMapping("ReasonNotPresentCode", "REASONNOTPRESENT", False, "String", DataType.Chars, 2))
            ' SignatureId reads the RIGHTSESIGNID column.
            .Add(New FieldMapping("SignatureId", "RIGHTSESIGNID", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
            .Add(New FieldMapping("CreateTerminationNotice", "TERMINATIONNOTICE", False, "Boolean", DataType.Chars, 1))
            .Add(New FieldMapping("IsHighRisk", "HIGHRISK", False, "Boolean", DataType.Chars, 1))
            .Add(New FieldMapping("AddSetId", "ADDSETID", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
            ' VOCCount is the only integer here given FieldTypeEnum.None rather than Standard.
            .Add(New FieldMapping("VOCCount", "VOCCOUNT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.None))
            .Add(New FieldMapping("OldResidencyProof", "OLDRESIDENCYPROOF", False, "String", DataType.Chars, 2))
            .Add(New FieldMapping("OldResidencyVerifiedDate", "OLDRESIDENCYVERIFIEDDATE", False, "Date", DataType.DbDate, 0))
            .Add(New FieldMapping("OldIdentificationProof", "OLDIDENTIFICATIONPROOF", False, "String", DataType.Chars, 2))
            .Add(New FieldMapping("ResolveHighRisk", "RESOLVEHIGHRISK", False, "String", DataType.Chars, 1))
        End With
        Return mappings
    End Function

End Class
End Namespace
