' Describes how a member object's properties line up with the columns of the MEMBER table, as a
' FieldMappings list built by the one shared GetMappings function. Each entry pairs a property
' name with a column name, a flag, a .NET type name, a DataType and a size, and some entries add a
' field kind or a value generator. The StateWicId entry alone carries a generator, set to call a
' function named GetNextWicId with the current machine id when a row is inserted. Nothing is
' cached: each call assembles a new list, so a caller may change what it gets without touching
' anyone else's copy.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Common

Namespace Mapping
    Public Class MemberMapping
        Inherits MappingBase

        ''' <summary>
        ''' Both the list and the generator are created anew on every call, so the machine id inside
        ''' the generator is whatever Utilities.GetMachineId returns at the moment of that call.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings
            Dim oMappings As New FieldMappings

            ' The generator is told to produce its value By calling the function whose name is
            ' given in Function, rather than by another member of the ValueGenerator.Method
            ' enumeration.
            Dim oStateWicIdValueGenerator As New DRALENIA.BPDS.ValueGenerator With {
                .By = DRALENIA.BPDS.ValueGenerator.Method.Function,
                .Function = "GetNextWicId"
                }
            ' Parameters are added by name, and MachineId is read once here and then stays fixed
            ' in this generator for as long as the returned list is used.
            oStateWicIdValueGenerator.Parameters.Add("MachineId", Utilities.GetMachineId)
            oStateWicIdValueGenerator.Parameters.Add("Statewicid", "")
            ' The generator is set to run On insert, and OutputPropertyName names the property
            ' that receives its result.
            oStateWicIdValueGenerator.On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            oStateWicIdValueGenerator.OutputPropertyName = "Statewicid"

            With oMappings
                ' TableName is set before any field is added, and every column named afterwards
                ' belongs to MEMBER.
                .TableName = "MEMBER"

                ' StateWicId is the only member entry passed True as its third argument and the
                ' only one given a value generator. It is Text of size 8, the same size as
                ' HouseholdId.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", True, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 8, oStateWicIdValueGenerator))

                ' MedicalHomeId passes FieldTypeEnum.None explicitly, as every Int32 entry in this
                ' list does. Apart from StateWicId and the four audit fields, the remaining
                ' entries leave that last argument off.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MedicalHomeId", "MEDICALHOMEID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Number, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HouseholdId", "HOUSEHOLDID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 8))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AGENCYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 3))

                ' The property ClinicId is stored in the SERVICESITEID column, so a search for one
                ' name will not find the other.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicId", "SERVICESITEID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 3))

                ' Every Date entry is given size 0, as are all Number entries except
                ' FollowupTopicCode.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ApplicationDate", "APPLICATIONDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LastName", "LASTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 25))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FirstName", "FIRSTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MiddleInitial", "MIDDLEINITIAL", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DateOfBirth", "DATEOFBIRTH", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))

                ' GenderCode maps to GENDER, and each ...Code property in this list maps to a
                ' column named without the Code suffix, for example RaceEthnicityCode to
                ' RACEETHNICITY and TribeCode to TRIBE.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("GenderCode", "GENDER", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("RaceEthnicityCode", "RACEETHNICITY", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 3))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MotherFirstName", "MOTHERFIRSTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MotherMiddleInitial", "MOTHERMIDDLEINITIAL", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MotherLastName", "MOTHERLASTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 25))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ResidencyProofCode", "RESIDENCYPROOF", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 2))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IdentificationProofCode", "IDENTIFICATIONPROOF", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 2))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DisabilityCode", "DISABILITY", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                ' The hardship codes are six separate one-character columns, HARDSHIP1 through
                ' HARDSHIP6, each bound to its own numbered property.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Hardship1Code", "HARDSHIP1", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Hardship2Code", "HARDSHIP2", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Hardship3Code", "HARDSHIP3", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Hardship4Code", "HARDSHIP4", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Hardship5Code", "HARDSHIP5", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Hardship6Code", "HARDSHIP6", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InsuranceTypeCode", "INSURANCETYPE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MedicalHomeTypeCode", "MEDICALHOMETYPE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IssuanceFrequencyCode", "ISSUANCEFREQUENCY", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FollowupFrequencyCode", "FOLLOWUPFREQUENCY", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FollowupMethodCode", "FOLLOWUPMETHOD", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FollowupTypeCode", "FOLLOWUPTYPE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                ' FollowupTopicCode is the one Number entry given a size other than 0, here 3, and
                ' the one ...Code property typed Int32 rather than String.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FollowupTopicCode", "FOLLOWUPTOPIC", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Number, 3, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))

                ' Boolean properties such as IsHighRisk are stored as one-character Text columns,
                ' so the conversion between True/False and the stored character is not described
                ' by this list. Every Boolean entry here uses that same Text, 1 shape.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsHighRisk", "HIGHRISK", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsTerminated", "TERMINATED", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TerminatedDate", "TERMINATEDDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatusCode", "WICSTATUS", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OnMedicaid", "MEDICAID", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                ' SocialSecurityNumber maps to SSN as Text of size 9, which is exactly nine
                ' characters with no room for separators.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SocialSecurityNumber", "SSN", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 9))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CategoricalIneligibilityDate", "CATEGORICALINELIGIBILITYDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))

                ' OnPremisesDate maps to ONPREMISESDTTM, a column name ending in DTTM like the
                ' audit dates. It is still mapped with DataType.Date like every other date here.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OnPremisesDate", "ONPREMISESDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WaitListBeginDate", "WAITLISTBEGINDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WaitListEndDate", "WAITLISTENDDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WaitListNoticeIsQueued", "WAITLISTNOTICEQUEUED", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReinstateNoticeQueued", "REINSTATENOTICEQUEUED", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TransferIsPending", "TRANSFERPENDING", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HasVocDocument", "VOCDOCUMENT", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HasValidCertification", "VALIDCERTIFICATION", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))

                ' CertDueDate uses a shorter name than its CERTIFICATIONDUEDATE column, while
                ' CertStartDate matches CERTSTARTDATE.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CertDueDate", "CERTIFICATIONDUEDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("NonParticipationNoticePrinted", "NPNOTICEPRINTED", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsStateFmEligible", "STATEFMELIGIBILITY", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                ' IneligibilityNoticeQueuedDate (QUEUEDINELIGIBILITYDATE) and the later
                ' IneligibilityNoticeIsQueued (QUEUEDINELIGIBILITYNOTICE) are a Date and a Boolean
                ' with similar names. In both column names QUEUED comes first.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IneligibilityNoticeQueuedDate", "QUEUEDINELIGIBILITYDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))

                ' The four audit entries differ from ordinary fields only by their FieldTypeEnum
                ' values CreateUser, CreateDate, ModifyUser and ModifyDate. The two user ids are
                ' sized 20, the same as UserProfileId.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                ' LastDateToUseOnFmChecks and LastDateToUseOnWicChecks are bound to
                ' LASTFMCHECKLDTU and LASTCHECKLDTU respectively, and only the first column name
                ' carries its FM part.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LastDateToUseOnFmChecks", "LASTFMCHECKLDTU", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LastDateToUseOnWicChecks", "LASTCHECKLDTU", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IneligibilityNoticeIsQueued", "QUEUEDINELIGIBILITYNOTICE", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PrintedVoterForm", "PRINTVOTERFORM", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

                ' CertificationId and PendingCertificationId are two separate Int32 columns, and
                ' nothing in this mapping ties one to the other.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CertificationId", "CERTIFICATIONID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Number, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PendingCertificationId", "PENDINGCERTIFICATIONID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Number, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FixedLocationId", "FIXEDLOCATIONID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Number, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TribeCode", "TRIBE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 2))

                ' UserProfileId is bound to the USERID column, not to a column named after the
                ' property.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UserProfileId", "USERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20))

                ' PreScreeningComments is the widest Text field in this list, sized 200.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PreScreeningComments", "PRESCREENINGCOMMENTS", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 200))

            End With
            Return oMappings
        End Function

    End Class

End Namespace
