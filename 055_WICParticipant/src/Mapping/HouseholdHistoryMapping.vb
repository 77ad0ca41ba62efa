' Maps the HOUSEHOLDHISTORY table onto a history record. The record holds a household's
' residential and mailing addresses, its authorized representative, two alternate representatives,
' a change type and audit columns. GetMappings builds a new FieldMappings on each call, with
' HouseholdId as the only entry passed True as the third argument. No value generator is attached,
' so nothing in this mapping produces a key on insert.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    ''' <summary>
    ''' Provides Field Mapping for the HOUSEHOLDHISTORY table 
    ''' </summary>
    Public Class HouseholdHistoryMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Provides the Mapping Fields for the HOUSEHOLDHISTORY table 
        ''' </summary>
        ''' <returns>DRALENIA.BPDS.DataAccess.FieldMappings object</returns>
        ''' <remarks></remarks>
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim fieldMappings As New FieldMappings With { _
                .TableName = "HOUSEHOLDHISTORY"}
            ' HouseholdId allows 8 characters. This matches OLDHOUSEHOLDID and NEWHOUSEHOLDID in
            ' HouseholdIdChangeMapping and the HouseholdId column in HouseholdLockItemMapping, so
            ' ids copied between these tables fit without truncation.
            fieldMappings.Add(New FieldMapping("HouseholdId", "HOUSEHOLDID", True, "String", DataType.String, 8))
            ' The residential address uses ADDRESS, STATECD and ZIPCODE, while the mailing address
            ' below has its own four MAIL... columns, so the two addresses are stored
            ' independently.
            fieldMappings.Add(New FieldMapping("Address", "ADDRESS", False, "String", DataType.String, 50))
            fieldMappings.Add(New FieldMapping("State", "STATECD", False, "String", DataType.String, 2))
            fieldMappings.Add(New FieldMapping("Zip", "ZIPCODE", False, "String", DataType.String, 9))
            ' County and the two municipality codes are short string codes of 3 and 4 characters.
            fieldMappings.Add(New FieldMapping("CountyCode", "COUNTYCD", False, "String", DataType.String, 3))
            fieldMappings.Add(New FieldMapping("LegalMunicipalityCode", "LEGALMUNICIPALITYID", False, "String", DataType.String, 4))
            fieldMappings.Add(New FieldMapping("LocalMunicipalityCode", "LOCALMUNICIPALITYID", False, "String", DataType.String, 4))
            fieldMappings.Add(New FieldMapping("MailAddress", "MAILADDRESS", False, "String", DataType.String, 50))
            fieldMappings.Add(New FieldMapping("MailCity", "MAILCITY", False, "String", DataType.String, 30))
            fieldMappings.Add(New FieldMapping("MailState", "MAILSTATE", False, "String", DataType.String, 2))
            fieldMappings.Add(New FieldMapping("MailZip", "MAILZIP", False, "String", DataType.String, 9))
            ' The audit properties here are named CreateDtTm and ModifyDtTm rather than the
            ' CreateDate and ModifyDate used by the other mappings. Code that reads them by name
            ' must use these spellings.
            fieldMappings.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            fieldMappings.Add(New FieldMapping("CreateDtTm", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            ' The authorized representative has name, relationship, marital status, education
            ' level and voter-registration columns. The two alternate representatives below carry
            ' only name and relationship, with the same lengths of 25, 20, 1 and 10.
            fieldMappings.Add(New FieldMapping("AuthRepLastName", "AUTHREPLASTNAME", False, "String", DataType.String, 25))
            fieldMappings.Add(New FieldMapping("AuthRepFirstName", "AUTHREPFIRSTNAME", False, "String", DataType.String, 20))
            fieldMappings.Add(New FieldMapping("AuthRepMiddleInitial", "AUTHREPMIDDLEINITIAL", False, "String", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("AuthRepRelationship", "AUTHREPRELATIONSHIP", False, "String", DataType.String, 10))
            fieldMappings.Add(New FieldMapping("AuthRepMaritalStatus", "AUTHREPMARITALSTATUS", False, "String", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("AuthRepEducationLevel", "AUTHREPEDUCATIONLEVEL", False, "String", DataType.String, 2))
            fieldMappings.Add(New FieldMapping("AuthRepRegisterToVote", "AUTHREPREGISTERTOVOTE", False, "String", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("AltRep1LastName", "ALTREP1LASTNAME", False, "String", DataType.String, 25))
            fieldMappings.Add(New FieldMapping("AltRep1FirstName", "ALTREP1FIRSTNAME", False, "String", DataType.String, 20))
            fieldMappings.Add(New FieldMapping("AltRep1MiddleInitial", "ALTREP1MIDDLEINITIAL", False, "String", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("AltRep1Relationship", "ALTREP1RELATIONSHIP", False, "String", DataType.String, 10))
            fieldMappings.Add(New FieldMapping("AltRep2LastName", "ALTREP2LASTNAME", False, "String", DataType.String, 25))
            fieldMappings.Add(New FieldMapping("AltRep2FirstName", "ALTREP2FIRSTNAME", False, "String", DataType.String, 20))
            fieldMappings.Add(New FieldMapping("AltRep2MiddleInitial", "ALTREP2MIDDLEINITIAL", False, "String", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("AltRep2Relationship", "ALTREP2RELATIONSHIP", False, "String", DataType.String, 10))
            ' ChangeType is held as a string of up to 20 characters.
            fieldMappings.Add(New FieldMapping("ChangeType", "CHANGETYPE", False, "String", DataType.String, 20))
            fieldMappings.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            fieldMappings.Add(New FieldMapping("ModifyDtTm", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            Return fieldMappings
        End Function      ' GetMappings()
    End Class

End Namespace
