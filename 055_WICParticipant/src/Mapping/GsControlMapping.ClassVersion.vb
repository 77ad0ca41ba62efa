' Describes how an entity's properties line up with the columns of the GSCONTROL table, so the
' data-access library can move values between them. GetMappings builds a new FieldMappings list on
' every call, names the table, and adds one FieldMapping per column. Each entry gives the property
' name, the column name, a flag, a .NET type name, a database type and a length, with an optional
' field-type tag. The list is not cached, so a caller can change the one it gets without affecting
' later calls.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    ''' <summary>
    ''' Provides Field Mapping for the GSCONTROL table 
    ''' </summary>
    Public Class GsControlMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Provides the Mapping Fields for the GSCONTROL table 
        ''' </summary>
        ''' <returns>DRALENIA.BPDS.DataAccess.FieldMappings object</returns>
        ''' <remarks></remarks>
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            ' TableName is set in the initializer before any column is added, so every mapping
            ' added below applies to GSCONTROL.
            Dim fieldMappings As New FieldMappings With { _
                .TableName = "GSCONTROL"}
            ' CertificationId is the only entry in this list passed True as the third argument. It
            ' pairs an Int32 property with a Decimal column and carries the CertificationId tag.
            fieldMappings.Add(New FieldMapping("CertificationId", "CERTIFICATIONID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.CertificationId))
            ' Each Is... flag pairs a Boolean property with a one-character String column, so each
            ' flag is stored as a single character. Any conversion between the two is left to the
            ' library.
            fieldMappings.Add(New FieldMapping("IsDemographicsEntered", "DEMOGRAPHICSENTERED", False, "Boolean", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("IsEBTHouseholdDemoEntered", "EBTHHDEMOGRAPHICSENTERED", False, "Boolean", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("IsHealthInfoEntered", "HEALTHINFOENTERED", False, "Boolean", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("IsHWBEntered", "HWBENTERED", False, "Boolean", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("IsImmunizationEntered", "IMMUNIZATIONENTERED", False, "Boolean", DataType.String, 1))
            ' The property and column names differ here: IsVenaEntered reads and writes
            ' DIETINTAKEENTERED, so renaming either side alone breaks the pairing.
            fieldMappings.Add(New FieldMapping("IsVenaEntered", "DIETINTAKEENTERED", False, "Boolean", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("IsRiskfactorEntered", "RISKFACTORENTERED", False, "Boolean", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("IsReferralOthProgEntered", "REFERRALOTHPROGENTERED", False, "Boolean", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("IsNutritionedEntered", "NUTRITIONEDENTERED", False, "Boolean", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("IsFoodPrescriptionEntered", "FOODPRESCRIPTIONENTERED", False, "Boolean", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("IsSOAPNoteEntered", "SOAPNOTEENTERED", False, "Boolean", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("IsCPAFollowUpEntered", "CPAFOLLOWUPENTERED", False, "Boolean", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("IsIssueChecksEntered", "ISSUECHECKSENTERED", False, "Boolean", DataType.String, 1))
            ' Bug #9135: New column added for CM Priority column
            fieldMappings.Add(New FieldMapping("HasSysAssgnPriority", "SYSASSGNPRIORITY", False, "Boolean", DataType.String, 1))
            ' The four audit columns carry the CreateUserId, CreateDate, ModifyUserId and
            ' ModifyDate tags. The user id columns allow 20 characters, while the date columns
            ' pass a length of 0.
            fieldMappings.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            fieldMappings.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            fieldMappings.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            fieldMappings.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            Return fieldMappings
        End Function
    End Class

End Namespace
