' Builds the field map that ties a household object's properties to the columns of the HOUSEHOLD
' table, along with the rule for generating a new household identifier. Each entry pairs a
' property name with a column name, a type name, a numeric code and a length, and the collection
' as a whole carries the table name. An insert-mode value generator is built first and attached to
' the HouseholdId entry. The four audit columns are tagged by kind rather than mapped as ordinary
' data.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Namespace Mapping
Public Class HouseholdMapping
    Inherits MappingBase

    ''' <summary>
    ''' Each call constructs a new FieldMappings and a new ValueGenerator, so every caller receives
    ''' its own instance and nothing is cached between calls.
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim householdMappings As New FieldMappings

        ' The generator is set to call the function named in .Function with a MachineId parameter,
        ' taken from the current machine, and a HouseholdId parameter. OutputPropertyName sends
        ' the result to the HouseholdId property.
        Dim ParticipantHouseholdGenerator As New DRALENIA.BPDS.ValueGenerator
        With ParticipantHouseholdGenerator
            .By = ValueGenerator.Method.Function
            .Function = "GetNextHouseholdId"
            .Parameters.Add("MachineId", WIC.Common.Utilities.GetMachineId())
            .Parameters.Add("HouseholdId", "")
            ' Set to Insert, so the identifier is requested for new rows; this generator is bound
            ' to no other mode.
            .On = ValueGenerator.Mode.Insert
            .OutputPropertyName = "HouseholdId"
        End With

        With householdMappings
            .TableName = "HOUSEHOLD"
            ' HouseholdId is the only entry in this map with the third argument set to True and
            ' the only one given a generator, so whatever the generator returns must fit the
            ' length of 8 declared here.
            .Add(New FieldMapping("HouseholdId", "HOUSEHOLDID", True, "String", 16, 8, ParticipantHouseholdGenerator))
            .Add(New FieldMapping("Address", "ADDRESS", , "String", 16, 50))
            .Add(New FieldMapping("State", "STATECD", , "String", 16, 2))
            .Add(New FieldMapping("Zip", "ZIPCODE", , "String", 16, 9))
            .Add(New FieldMapping("CountyCode", "COUNTYCD", , "String", 16, 3))
            .Add(New FieldMapping("LegalMunicipalityCode", "LEGALMUNICIPALITYID", , "String", 16, 4))
            .Add(New FieldMapping("LocalMunicipalityCode", "LOCALMUNICIPALITYID", , "String", 16, 4))
            .Add(New FieldMapping("MailAddress", "MAILADDRESS", , "String", 16, 50))
            .Add(New FieldMapping("MailCity", "MAILCITY", , "String", 16, 30))
            .Add(New FieldMapping("MailState", "MAILSTATE", , "String", 16, 2))
            .Add(New FieldMapping("MailZip", "MAILZIP", , "String", 16, 9))
            .Add(New FieldMapping("Telephone1", "TELEPHONE1", , "String", 16, 10))
            .Add(New FieldMapping("TelephoneCommentOne", "COMMENT1", , "String", 16, 30))
            .Add(New FieldMapping("Telephone2", "TELEPHONE2", , "String", 16, 10))
            .Add(New FieldMapping("TelephoneCommentTwo", "COMMENT2", , "String", 16, 30))
            ' Boolean entries use the same numeric code as the string entries, 16, with a length
            ' of 1. New flag entries should follow that same shape.
            .Add(New FieldMapping("IsTanfParticipant", "TANF", , "Boolean", 16, 1))
            .Add(New FieldMapping("IsFoodStampsParticipant", "FOODSTAMPS", , "Boolean", 16, 1))
            ' HouseholdSize is the only entry in this map tagged Nullable, and it pairs Int32 with
            ' code 7 and a length of 0, as the integer entries in the other maps do.
            .Add(New FieldMapping("HouseholdSize", "HOUSEHOLDSIZE", , "Int32", 7, 0, FieldMapping.FieldTypeEnum.Nullable))
            .Add(New FieldMapping("Language1Code", "LANGUAGE1", , "String", 16, 1))
            .Add(New FieldMapping("Language1Read", "LANGUAGE1READ", , "Boolean", 16, 1))
            .Add(New FieldMapping("Language1Spoken", "LANGUAGE1SPOKEN", , "Boolean", 16, 1))
            .Add(New FieldMapping("Language2Code", "LANGUAGE2", , "String", 16, 1))
            .Add(New FieldMapping("Language2Read", "LANGUAGE2READ", , "Boolean", 16, 1))
            .Add(New FieldMapping("Language2Spoken", "LANGUAGE2SPOKEN", , "Boolean", 16, 1))
            .Add(New FieldMapping("IsInterpreterNeeded", "INTERPRETERNEEDED", , "Boolean", 16, 1))
            .Add(New FieldMapping("LearnedOfWicCode", "HOWHEARDABOUTWIC", , "String", 16, 1))
            .Add(New FieldMapping("IsHomeless", "HOMELESS", , "Boolean", 16, 1))
            .Add(New FieldMapping("IsMigrant", "MIGRANT", , "Boolean", 16, 1))
            .Add(New FieldMapping("SmokingEnvironmentCode", "HOUSEHOLDSMOKING", , "String", 16, 1))
            ' The four audit entries carry the CreateUser, CreateDate, ModifyUser and ModifyDate
            ' kinds instead of a generator. User ids are 20 characters, and dates use code 6 with
            ' length 0.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", , "String", 16, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", , "Date", 6, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", , "String", 16, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", , "Date", 6, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", , "String", 16, 1))
            .Add(New FieldMapping("IsFdpirParticipant", "FDPIR", , "Boolean", 16, 1))
            .Add(New FieldMapping("LanguagePreferenceCode", "LANGUAGEPREFERENCE", , "String", 16, 2))
            ' This date entry has no kind tag, unlike the audit dates, so it is mapped as an
            ' ordinary field.
            .Add(New FieldMapping("HomeLessVerifiedDate", "HOMELESSVERIFIEDDATE", , "Date", 6, 0))
            .Add(New FieldMapping("EmailAddress", "EMAILADDRESS", , "String", 16, 100))
            .Add(New FieldMapping("EbtPrimaryCardholderId", "EBTPRIMARYCARDHOLDERID", , "String", 16, 15))
            .Add(New FieldMapping("EbtAlternateCardholderId", "EBTALTERNATECARDHOLDERID", , "String", 16, 15))
            .Add(New FieldMapping("AuthRepLastName", "AUTHREPLASTNAME", , "String", 16, 25))
            .Add(New FieldMapping("AuthRepFirstName", "AUTHREPFIRSTNAME", , "String", 16, 20))
            .Add(New FieldMapping("AuthRepMiddleInitial", "AUTHREPMIDDLEINITIAL", , "String", 16, 1))
            .Add(New FieldMapping("AuthRepRelationship", "AUTHREPRELATIONSHIP", , "String", 16, 10))
            .Add(New FieldMapping("AuthRepMaritalStatus", "AUTHREPMARITALSTATUS", , "String", 16, 1))
            .Add(New FieldMapping("AuthRepEducationLevel", "AUTHREPEDUCATIONLEVEL", , "String", 16, 2))
            .Add(New FieldMapping("AuthRepRegisterToVote", "AUTHREPREGISTERTOVOTE", , "String", 16, 1))
            .Add(New FieldMapping("AltRep1LastName", "ALTREP1LASTNAME", , "String", 16, 25))
            .Add(New FieldMapping("AltRep1FirstName", "ALTREP1FIRSTNAME", , "String", 16, 20))
            .Add(New FieldMapping("AltRep1MiddleInitial", "ALTREP1MIDDLEINITIAL", , "String", 16, 1))
            .Add(New FieldMapping("AltRep1Relationship", "ALTREP1RELATIONSHIP", , "String", 16, 10))
            .Add(New FieldMapping("AltRep2LastName", "ALTREP2LASTNAME", , "String", 16, 25))
            .Add(New FieldMapping("AltRep2FirstName", "ALTREP2FIRSTNAME", , "String", 16, 20))
            .Add(New FieldMapping("AltRep2MiddleInitial", "ALTREP2MIDDLEINITIAL", , "String", 16, 1))
            .Add(New FieldMapping("AltRep2Relationship", "ALTREP2RELATIONSHIP", , "String", 16, 10))
        End With

        ' The caller receives the filled map, with the table name set, every entry in the order
        ' added, and the generator already attached to HouseholdId.
        Return householdMappings
    End Function

End Class
End Namespace
