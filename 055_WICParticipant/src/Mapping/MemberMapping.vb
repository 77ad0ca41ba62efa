' Defines how a member maps onto the MEMBER table, and attaches a generator that supplies
' StateWicId on insert. GetMappings first configures a ValueGenerator that calls the GetNextWicId
' function with the machine id. It then builds the field list and hands that generator to the
' StateWicId entry. Every call builds a new generator and map, so the machine id is read again
' each time. Integer ids are tagged SelectOnly, the four audit columns carry insert and update
' tags, and the remaining fields are plain columns.
Imports Wic.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Security

Namespace Mapping
	Public Class MemberMapping
		Inherits Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim map As FieldMappings
            Dim gen As ValueGenerator

            ' The generator is told to produce its value by calling a function, GetNextWicId, and
            ' to run in Insert mode. It is attached to the StateWicId entry only.
            gen = New ValueGenerator()
            gen.By = ValueGenerator.Method.Function
            gen.Function = "GetNextWicId"
            ' The machine id is read here, once per GetMappings call, and passed as the MachineId
            ' parameter. A second parameter, Statewicid, is registered alongside it.
            gen.Parameters.Add("MachineId", Common.Utilities.GetMachineId())
            gen.Parameters.Add("Statewicid", "")
            gen.On = ValueGenerator.Mode.Insert
            ' The result is read back under the output name Statewicid, which matches the second
            ' parameter's name. It is written with this casing, not the StateWicId spelling of the
            ' property.
            gen.OutputPropertyName = "Statewicid"


            map = New FieldMappings()

            With map
                .TableName = "MEMBER"

                ' StateWicId is the one entry given True in the third argument and the only one
                ' carrying the generator.
                .Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8, gen))
                ' Every Int32 property in this map, this one included, is declared as a Decimal
                ' column and tagged SelectOnly. The set is MedicalHomeId, FollowupTopicCode,
                ' CertificationId, PendingCertificationId, FixedLocationId, MedicalClinicID and
                ' MedicalProviderID.
                .Add(New FieldMapping("MedicalHomeId", "MEDICALHOMEID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.SelectOnly))
                .Add(New FieldMapping("HouseholdId", "HOUSEHOLDID", False, "String", DataType.String, 8))
                .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
                ' ClinicId reads the SERVICESITEID column, as in the other member mappings.
                .Add(New FieldMapping("ClinicId", "SERVICESITEID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ApplicationDate", "APPLICATIONDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("LastName", "LASTNAME", False, "String", DataType.String, 25))
                .Add(New FieldMapping("FirstName", "FIRSTNAME", False, "String", DataType.String, 20))
                .Add(New FieldMapping("MiddleInitial", "MIDDLEINITIAL", False, "String", DataType.String, 1))
                .Add(New FieldMapping("DateOfBirth", "DATEOFBIRTH", False, "Date", DataType.DateTime, 0))
                ' Many properties carry a Code suffix that their columns drop, as GENDER and
                ' RACEETHNICITY show, so search by column name when matching a field to the
                ' database.
                .Add(New FieldMapping("GenderCode", "GENDER", False, "String", DataType.String, 1))
                .Add(New FieldMapping("RaceEthnicityCode", "RACEETHNICITY", False, "String", DataType.String, 3))
                .Add(New FieldMapping("MotherFirstName", "MOTHERFIRSTNAME", False, "String", DataType.String, 20))
                .Add(New FieldMapping("MotherMiddleInitial", "MOTHERMIDDLEINITIAL", False, "String", DataType.String, 1))
                .Add(New FieldMapping("MotherLastName", "MOTHERLASTNAME", False, "String", DataType.String, 25))
                .Add(New FieldMapping("ResidencyProofCode", "RESIDENCYPROOF", False, "String", DataType.String, 2))
                .Add(New FieldMapping("IdentificationProofCode", "IDENTIFICATIONPROOF", False, "String", DataType.String, 2))
                .Add(New FieldMapping("DisabilityCode", "DISABILITY", False, "String", DataType.String, 1))
                ' The six hardship codes are separate one-character columns numbered 1 to 6, not a
                ' list.
                .Add(New FieldMapping("Hardship1Code", "HARDSHIP1", False, "String", DataType.String, 1))
                .Add(New FieldMapping("Hardship2Code", "HARDSHIP2", False, "String", DataType.String, 1))
                .Add(New FieldMapping("Hardship3Code", "HARDSHIP3", False, "String", DataType.String, 1))
                .Add(New FieldMapping("Hardship4Code", "HARDSHIP4", False, "String", DataType.String, 1))
                .Add(New FieldMapping("Hardship5Code", "HARDSHIP5", False, "String", DataType.String, 1))
                .Add(New FieldMapping("Hardship6Code", "HARDSHIP6", False, "String", DataType.String, 1))
                .Add(New FieldMapping("InsuranceTypeCode", "INSURANCETYPE", False, "String", DataType.String, 1))
                .Add(New FieldMapping("MedicalHomeTypeCode", "MEDICALHOMETYPE", False, "String", DataType.String, 10))
                .Add(New FieldMapping("IssuanceFrequencyCode", "ISSUANCEFREQUENCY", False, "String", DataType.String, 1))
                .Add(New FieldMapping("FollowupFrequencyCode", "FOLLOWUPFREQUENCY", False, "String", DataType.String, 1))
                .Add(New FieldMapping("FollowupMethodCode", "FOLLOWUPMETHOD", False, "String", DataType.String, 1))
                .Add(New FieldMapping("FollowupTypeCode", "FOLLOWUPTYPE", False, "String", DataType.String, 1))
                ' FollowupTopicCode is the only SelectOnly entry declared with a length, 3, where
                ' the others pass 0.
                .Add(New FieldMapping("FollowupTopicCode", "FOLLOWUPTOPIC", False, "Int32", DataType.Decimal, 3, FieldMapping.FieldTypeEnum.SelectOnly))
                ' Each Boolean property in this map is declared against a one-character String
                ' column, so a new flag should follow the same Boolean, String, 1 pattern to line
                ' up with its neighbours.
                .Add(New FieldMapping("IsHighRisk", "HIGHRISK", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("IsTerminated", "TERMINATED", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("TerminatedDate", "TERMINATEDDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("WicStatusCode", "WICSTATUS", False, "String", DataType.String, 1))
                .Add(New FieldMapping("OnMedicaid", "MEDICAID", False, "Boolean", DataType.String, 1))
                ' SocialSecurityNumber maps to the shorter SSN column, with room for nine
                ' characters.
                .Add(New FieldMapping("SocialSecurityNumber", "SSN", False, "String", DataType.String, 9))
                .Add(New FieldMapping("CategoricalIneligibilityDate", "CATEGORICALINELIGIBILITYDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("OnPremisesDate", "ONPREMISESDTTM", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("WaitListBeginDate", "WAITLISTBEGINDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("WaitListEndDate", "WAITLISTENDDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("WaitListNoticeIsQueued", "WAITLISTNOTICEQUEUED", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("ReinstateNoticeQueued", "REINSTATENOTICEQUEUED", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("TransferIsPending", "TRANSFERPENDING", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("HasVocDocument", "VOCDOCUMENT", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("HasValidCertification", "VALIDCERTIFICATION", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.DateTime, 0))
                ' CertDueDate reads CERTIFICATIONDUEDATE, not a column named after the property.
                .Add(New FieldMapping("CertDueDate", "CERTIFICATIONDUEDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("NonParticipationNoticePrinted", "NPNOTICEPRINTED", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("IsStateFmEligible", "STATEFMELIGIBILITY", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("IneligibilityNoticeQueuedDate", "QUEUEDINELIGIBILITYDATE", False, "Date", DataType.DateTime, 0))
                ' The four audit columns are tagged InsertUserId, InsertDate, UpdateUserId and
                ' UpdateDate rather than being plain fields, matching the MEMBERIMAGE mappings.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.InsertDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.UpdateDate))
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
                ' The two last-date-to-use properties read the abbreviated LASTFMCHECKLDTU and
                ' LASTCHECKLDTU columns.
                .Add(New FieldMapping("LastDateToUseOnFmChecks", "LASTFMCHECKLDTU", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("LastDateToUseOnWicChecks", "LASTCHECKLDTU", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("IneligibilityNoticeIsQueued", "QUEUEDINELIGIBILITYNOTICE", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("PrintedVoterForm", "PRINTVOTERFORM", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("CertificationId", "CERTIFICATIONID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.SelectOnly))
                .Add(New FieldMapping("PendingCertificationId", "PENDINGCERTIFICATIONID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.SelectOnly))
                .Add(New FieldMapping("FixedLocationId", "FIXEDLOCATIONID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.SelectOnly))
                .Add(New FieldMapping("TribeCode", "TRIBE", False, "String", DataType.String, 2))
                ' UserProfileId maps to the USERID column.
                .Add(New FieldMapping("UserProfileId", "USERID", False, "String", DataType.String, 20))
                .Add(New FieldMapping("PreScreeningComments", "PRESCREENINGCOMMENTS", False, "String", DataType.String, 200))
                .Add(New FieldMapping("ExternalID", "EXTERNALID", False, "String", DataType.String, 30))
                ' The property writes the package number as 3, while the column spells it with the
                ' Roman numerals III.
                .Add(New FieldMapping("FoodPackage3VerifiedDate", "FOODPACKAGEIIIVERIFIEDDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("ResidencyVerifiedDate", "RESIDENCYVERIFIEDDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("MedicaidID", "MEDICAIDID", False, "String", DataType.String, 16))
                ' These two columns, and BatchIssuance at the end, are written in mixed case,
                ' unlike the rest of this table's columns.
                .Add(New FieldMapping("MedicalClinicID", "MedicalClinicID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.SelectOnly))
                .Add(New FieldMapping("MedicalProviderID", "MedicalProviderID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.SelectOnly))
                .Add(New FieldMapping("PendingProofBenefitIssued", "PENDINGPROOFBENEFITISSUED", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("HasFosterParents", "FOSTERPARENTS", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("IsBatchIssuance", "BatchIssuance", False, "Boolean", DataType.String, 1))
            End With
            Return map
        End Function

	End Class


End Namespace
