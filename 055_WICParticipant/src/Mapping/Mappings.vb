' Builds the column mappings used by the data access layer, with one class per table or view. Each
' class has a single Shared GetMappings that creates a new FieldMappings, sets TableName, adds
' FieldMapping entries in a fixed order and returns the result. No state is shared between calls
' or between classes. Every mapping whose TableName is not a V_ view adds the same four create and
' modify user and timestamp columns, tagged through FieldTypeEnum; the two V_ mappings have none.
' Only ClinicProgramMapping attaches a ValueGenerator, which produces CLINICPROGRAMID when a row
' is added.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

	''' <summary>
	''' Describes a read-only row shape taken from the V_CHECKPICKUPLISTITEMS view. It has no create
	''' or modify audit columns, and none of its fields is flagged True in the third argument.
	''' </summary>
	Public Class CheckPickupListItemMapping
		Inherits MappingBase

		''' <summary>
		''' Returns a new FieldMappings on every call, so a caller that changes the collection does
		''' not affect the mappings other callers receive.
		''' </summary>
		Public Shared Function GetMappings() As FieldMappings
			Dim m As New FieldMappings

			With m
				' The V_ prefix marks a view, not a table. The column names below must match what
				' that view returns.
				.TableName = "V_CHECKPICKUPLISTITEMS"
				' The third argument is False for every field of this view mapping. Date fields
				' pass length 0, while string lengths give the column width; for example, 8 for
				' the identifier fields.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EldestHouseholdMemberId", "ELDESTHOUSEHOLDMEMBERID", False, "String", dataType:=DataType.String, length:=8))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", False, "String", dataType:=DataType.String, length:=8))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CertificationDueDate", "CERTIFICATIONDUEDATE", False, "Date", dataType:=DataType.DateTime, length:=0))
				' The first name ends in "Used" but the column name ends in "Use". Code that looks
				' the field up must use the first spelling, and the view must expose the second.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LastCheckLastDateToUsed", "LastCheckLastDateToUse", False, "Date", dataType:=DataType.DateTime, length:=0))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", dataType:=DataType.String, length:=3))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", dataType:=DataType.String, length:=50))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteAddress", "ServiceSiteAddress", False, "String", dataType:=DataType.String, length:=50))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteCity", "ServiceSiteCity", False, "String", dataType:=DataType.String, length:=30))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteState", "ServiceSiteState", False, "String", dataType:=DataType.String, length:=2))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteZip", "ServiceSiteZip", False, "String", dataType:=DataType.String, length:=9))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteTelephone", "ServiceSiteTelephone", False, "String", dataType:=DataType.String, length:=20))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HouseholdId", "HOUSEHOLDID", False, "String", dataType:=DataType.String, length:=8))
				' Household columns are prefixed "Household" in the view but mapped to the shorter
				' names Address, State, Zip and City. Renaming either side means changing the
				' matching half of each pair.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Address", "HouseholdAddress", False, "String", dataType:=DataType.String, length:=50))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("State", "HouseholdState", False, "String", dataType:=DataType.String, length:=2))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Zip", "HouseholdZip", False, "String", dataType:=DataType.String, length:=9))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("City", "HouseholdCity", False, "String", dataType:=DataType.String, length:=30))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TelephoneNo", "TelephoneNo", False, "String", dataType:=DataType.String, length:=30))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FirstName", "FirstName", False, "String", dataType:=DataType.String, length:=20))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LastName", "LastName", False, "String", dataType:=DataType.String, length:=25))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MiddleInitial", "MiddleInitial", False, "String", dataType:=DataType.String, length:=1))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AgencyId", False, "String", dataType:=DataType.String, length:=3))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyName", "AgencyName", False, "String", dataType:=DataType.String, length:=50))
				' The lead member fields repeat the names, middle initial and dates of the row's
				' own member with a LeadMember prefix. One row can therefore carry both people
				' without the names colliding.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LeadMemberFirstName", "LeadMemberFirstName", False, "String", dataType:=DataType.String, length:=20))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LeadMemberLastName", "LeadMemberLastName", False, "String", dataType:=DataType.String, length:=25))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LeadMemberMiddleInitial", "LeadMemberMiddleInitial", False, "String", dataType:=DataType.String, length:=1))

				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LeadMemberCertificationDueDate", "LeadMemberCertificationDueDate", False, "Date", dataType:=DataType.DateTime, length:=0))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LeadMemberLastCheckLastDateToUse", "LeadMemberLastCheckLastDateToUse", False, "Date", dataType:=DataType.DateTime, length:=0))

				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DateOfBirth", "DATEOFBIRTH", False, "Date", dataType:=DataType.DateTime, length:=0))
				' WicStatusCode and AmountBreastfeedingCode read the WICSTATUS and
				' AMOUNTBREASTFEEDING columns as single-character codes.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatusCode", "WICSTATUS", False, "String", dataType:=DataType.String, length:=1))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AmountBreastfeedingCode", "AMOUNTBREASTFEEDING", False, "String", dataType:=DataType.String, length:=1))

			End With

			Return m
		End Function

	End Class

	''' <summary>
	''' Targets the same CHILDBFSTOPREASON table as ChildBfStopReasonMapping, with identical
	''' columns. The difference is that only StateWicId is flagged True in the third argument here.
	''' </summary>
	Public Class ChildBfMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As FieldMappings
			Dim m As New FieldMappings

			With m
				' Shares its table name with ChildBfStopReasonMapping. The two classes differ only
				' in which fields carry True in the third argument.
				.TableName = "CHILDBFSTOPREASON"
				' StateWicId is the only field set True in this class. STOPPEDBFREASON below stays
				' False.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", True, "String", dataType:=DataType.String, length:=8))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StoppedBreastfeedingReasonCode", "STOPPEDBFREASON", False, "String", dataType:=DataType.String, length:=1))
				' The four audit fields carry FieldTypeEnum values (Create, DateCreate, Modify,
				' DateModify) instead of plain columns. The same block appears in every table
				' mapping in this namespace. The date fields omit length, unlike the view
				' mappings, which pass 0 explicitly.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", dataType:=DataType.String, length:=20, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Create))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", dataType:=DataType.DateTime, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DateCreate))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", dataType:=DataType.String, length:=20, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modify))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", dataType:=DataType.DateTime, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DateModify))
			End With

			Return m
		End Function

	End Class

	''' <summary>
	''' Maps CHILDBFSTOPREASON with both StateWicId and the stop reason code flagged True. A single
	''' StateWicId can therefore appear alongside several reason codes under this mapping.
	''' </summary>
	Public Class ChildBfStopReasonMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As FieldMappings
			Dim m As New FieldMappings

			With m
				.TableName = "CHILDBFSTOPREASON"
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", True, "String", dataType:=DataType.String, length:=8))
				' Setting True here, where ChildBfMapping has False, is the only thing that
				' separates the two classes.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StoppedBreastfeedingReasonCode", "STOPPEDBFREASON", True, "String", dataType:=DataType.String, length:=1))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", dataType:=DataType.String, length:=20, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Create))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", dataType:=DataType.DateTime, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DateCreate))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", dataType:=DataType.String, length:=20, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modify))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", dataType:=DataType.DateTime, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DateModify))
			End With

			Return m
		End Function

	End Class

	''' <summary>
	''' Holds the widest table mapping in this namespace: birth, breastfeeding, growth, gestation,
	''' immunization and household-risk columns for one child, keyed by StateWicId.
	''' </summary>
	Public Class ChildMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As FieldMappings
			Dim m As New FieldMappings

			With m
				.TableName = "CHILD"
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", True, "String", dataType:=DataType.String, length:=8))
				' MOTHERSTATEWICID uses the same 8-character width as STATEWICID, so the value can
				' hold another participant's identifier.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MotherStateWicId", "MOTHERSTATEWICID", False, "String", dataType:=DataType.String, length:=8 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HasEverBreastfed", "EVERBREASTFED", False, "String", dataType:=DataType.String, length:=1 ))
				' Fields typed "Boolean" in the fourth argument are stored as single-character
				' strings (DataType.String, length 1). The same pattern appears on MULTIPLEBIRTH,
				' PREMATUREBIRTH, BIRTHINFOUNKNOWN, DIABETESMELLITUS, HYPERTENSION and
				' CURRENTLYBREASTFEDBEYONDONEYEAR.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsCurrentlyBreastfed", "CURRENTLYBREASTFED", False, "Boolean", dataType:=DataType.String, length:=1 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AmountBreastfeedingCode", "AMOUNTBREASTFEEDING", False, "String", dataType:=DataType.String, length:=1 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BreastfeedingBeganDate", "BREASTFEEDINGBEGAN", False, "Date", dataType:=DataType.DateTime ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BreastfeedingEndDate", "BREASTFEEDINGEND", False, "Date", dataType:=DataType.DateTime ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BreastfeedingInformationDate", "BFINFORMATIONDATE", False, "Date", dataType:=DataType.DateTime ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgeIntroducedToFormulaCode", "AGEINTROFORMULA", False, "String", dataType:=DataType.String, length:=1 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsMultipleBirth", "MULTIPLEBIRTH", False, "Boolean", dataType:=DataType.String, length:=1 ))
				' Weight and length are split into a whole unit and a remainder, each an Int32
				' column. For example, 7 pounds 8 ounces is WEIGHTPOUNDS 7 and WEIGHTOUNCES 8, and
				' 20 and 3/8 inches is LENGTHINCHES 20 and LENGTHEIGHTHS 3.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WeightPounds", "WEIGHTPOUNDS", False, "String", dataType:=DataType.Int32 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WeightOunces", "WEIGHTOUNCES", False, "String", dataType:=DataType.Int32 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LengthInches", "LENGTHINCHES", False, "String", dataType:=DataType.Int32 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LengthEighths", "LENGTHEIGHTHS", False, "String", dataType:=DataType.Int32 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsPrematureBirth", "PREMATUREBIRTH", False, "Boolean", dataType:=DataType.String, length:=1 ))
				' Gestation is split the same way: 38 weeks and 4 days is stored as WEEKSGESTATION
				' 38 and DAYSGESTATION 4.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WeeksGestation", "WEEKSGESTATION", False, "String", dataType:=DataType.Int32 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DaysGestation", "DAYSGESTATION", False, "String", dataType:=DataType.Int32 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MotherDateOfBirth", "MOTHERDOB", False, "Date", dataType:=DataType.DateTime ))
				' HEALTHFACILITYID passes no dataType or length and uses the NumericId field type
				' instead. Other integer identifiers in this namespace follow the same form.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HealthFacilityId", "HEALTHFACILITYID", False, "Int32", fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.NumericId))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ImmunizationConsentCode", "IMMUNIZATIONCONSENT", False, "String", dataType:=DataType.String, length:=1 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("RegistryId", "REGISTRYID", False, "String", dataType:=DataType.String, length:=15 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ImmunizationStatusCode", "IMMUNIZATIONSTATUS", False, "String", dataType:=DataType.String, length:=1 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ImmunizationStatusUpdateDate", "IMMUNIZATIONSTATUSUPDATEDATE", False, "Date", dataType:=DataType.DateTime ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("RefusedVaccinationReasonCode", "REFUSEDVACCINATIONREASON", False, "String", dataType:=DataType.String, length:=1 ))
				' The audit block sits in the middle of this class, not at the end. Fields after
				' it, from UPDATERECORD on, follow the same rules as those above it.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", dataType:=DataType.String, length:=20, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Create))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", dataType:=DataType.DateTime, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DateCreate))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", dataType:=DataType.String, length:=20, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modify))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", dataType:=DataType.DateTime, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DateModify))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", dataType:=DataType.String, length:=1 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ImmunizationStatusSourceCode", "IMMUNIZATIONSTATUSSOURCE", False, "String", dataType:=DataType.String, length:=1 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BfVerifiedDate", "BFVERIFIEDDATE", False, "Date", dataType:=DataType.DateTime ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BfVerifiedUpdateDate", "BFVERIFIEDUPDATEDATE", False, "Date", dataType:=DataType.DateTime ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SupplementalFeedingBeganDate", "SUPPFEEDBEGANDATE", False, "Date", dataType:=DataType.DateTime ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TvVideoViewingCode", "TVVIDEOVIEWING", False, "String", dataType:=DataType.String, length:=1 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HouseholdSmokingCode", "HOUSEHOLDSMOKING", False, "String", dataType:=DataType.String, length:=1 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SolidsIntroducedDate", "SOLIDSINTRODUCEDDATE", False, "Date", dataType:=DataType.DateTime ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BirthInfoUnknown", "BIRTHINFOUNKNOWN", False, "Boolean", dataType:=DataType.String, length:=1 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DiabetesMellitus", "DIABETESMELLITUS", False, "Boolean", dataType:=DataType.String, length:=1 ))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Hypertension", "HYPERTENSION", False, "Boolean", dataType:=DataType.String, length:=1 ))
				' The column name is 31 characters long. Any database that limits identifier
				' length must accept names this long.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CurrentlyBreastfedBeyondOneYear", "CURRENTLYBREASTFEDBEYONDONEYEAR", False, "Boolean", dataType:=DataType.String, length:=1 ))
			End With

			Return m
		End Function

	End Class

	''' <summary>
	''' Describes a row from the V_CLIENTSUMMARYBYSERVICETYPE view. It holds counts per agency,
	''' service site, qualifying date, status and priority, and has no audit columns or fields
	''' flagged True.
	''' </summary>
	Public Class ClientSummaryListItemMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As FieldMappings
			Dim m As New FieldMappings

			With m
				.TableName = "V_CLIENTSUMMARYBYSERVICETYPE"
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AgencyId", False, "String", dataType:=DataType.String, length:=3))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("QualifyingDate", "QualifyingDate", False, "Date", dataType:=DataType.DateTime))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", dataType:=DataType.String, length:=3))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteName", "SERVICESITENAME", False, "String", dataType:=DataType.String, length:=50))
				' Several names here differ from their columns: WicStatus reads CertWicStatus,
				' InitCertificationCount reads InitialCertificationCount, and FoodPresChangeCount
				' reads FoodPrescriptionChange. A search by one name will not find the other.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatus", "CertWicStatus", False, "String", dataType:=DataType.String, length:=1))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CertAssignedPriority", "CertAssignedPriority", False, "String", dataType:=DataType.String, length:=1))
				' The count columns reuse the NumericId field type, which is given here to
				' whole-number values that are not identifiers.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InitCertificationCount", "InitialCertificationCount", False, "Int32", fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.NumericId))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubSeqCertificationCount", "SubSequentCertificationCount", False, "Int32", fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.NumericId))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodPresChangeCount", "FoodPrescriptionChange", False, "Int32", fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.NumericId))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CheckPickupCount", "CheckPickupCount", False, "Int32", fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.NumericId))
			End With

			Return m
		End Function

	End Class

	''' <summary>
	''' Maps the link table between a clinic program and an agency and service site pair. All three
	''' of those columns are flagged True, so each combination stands as its own row.
	''' </summary>
	Public Class ClinicProgramLocationMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As FieldMappings
			Dim m As New FieldMappings

			With m
				.TableName = "CLINICPROGRAMLOCATION"
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicProgramId", "CLINICPROGRAMID", True, "Int32", fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.NumericId))
				' Passes DataType.String and 3 positionally instead of by name, giving the same
				' three-character width that AGENCYID and SERVICESITEID have in the view mappings.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AGENCYID", True, "String", DataType.String, 3))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteId", "SERVICESITEID", True, "String", DataType.String, 3))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", dataType:=DataType.String, length:=20, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Create))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", dataType:=DataType.DateTime, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DateCreate))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", dataType:=DataType.String, length:=20, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modify))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", dataType:=DataType.DateTime, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DateModify))
			End With

			Return m
		End Function

	End Class

	''' <summary>
	''' Maps the CLINICPROGRAM table. It is the only mapping whose key field gets its value from a
	''' ValueGenerator when a row is added.
	''' </summary>
	Public Class ClinicProgramMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As FieldMappings
			Dim m As New FieldMappings
			' A new ValueGenerator is built on each GetMappings call, so its parameters reflect
			' the moment and thread of that call.
			Dim vg As New DRALENIA.BPDS.ValueGenerator
			With vg
				.By = DRALENIA.BPDS.ValueGenerator.Method.ValueGenerator
				' The generator runs the GetNextValue function. KeyCode "CLINICPROGRAM" chooses
				' which sequence of values it draws from.
				.Function = "GetNextValue"
				.Parameters.Add("KeyCode", "CLINICPROGRAM")
				' The user name is read from the current thread's principal when GetMappings runs,
				' not when the generator later fires. Mappings built on one thread and reused on
				' another carry the first thread's user.
				.Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
				.Parameters.Add("CLINICPROGRAMID", "")
				' Mode.Add limits generation to the add path. Updates keep the CLINICPROGRAMID
				' already stored on the object.
				.On = DRALENIA.BPDS.ValueGenerator.Mode.Add
				' The output name is given as the column name CLINICPROGRAMID, not the property
				' name ProgramId used on the mapping below.
				.OutputPropertyName = "CLINICPROGRAMID"
			End With

			With m
				.TableName = "CLINICPROGRAM"
				' Passes the generator as the seventh positional argument, after DataType.Int32
				' and a length of 0. This is the only FieldMapping in this namespace built with
				' one.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProgramId", "CLINICPROGRAMID", True, "Int32", DataType.Int32, 0, vg))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProgramName", "NAME", False, "String", dataType:=DataType.String, length:=80))
				' STATEPROGRAMID, AGENCYPROGRAMID and SORTVALUE use the NumericId form even though
				' only the first two are identifiers. SORTVALUE supplies an ordering value.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateProgramId", "STATEPROGRAMID", False, "Int32", fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.NumericId))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyProgramId", "AGENCYPROGRAMID", False, "Int32", fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.NumericId))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SortValue", "SORTVALUE", False, "Int32", fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.NumericId))
				' ACTIVE is a "Boolean" stored as one character, the same pattern used for the
				' flags in ChildMapping.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsActive", "ACTIVE", False, "Boolean", dataType:=DataType.String, length:=1))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", dataType:=DataType.String, length:=20, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Create))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", dataType:=DataType.DateTime, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DateCreate))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", dataType:=DataType.String, length:=20, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modify))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", dataType:=DataType.DateTime, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DateModify))
			End With

			Return m
		End Function

	End Class

	''' <summary>
	''' Maps the table that links a clinic program to an organization.
	''' </summary>
	Public Class ClinicProgramOrganizationMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As FieldMappings
			Dim m As New FieldMappings

			With m
				.TableName = "CLINICPROGRAMORGANIZATION"
				' Only CLINICPROGRAMID is flagged True here, and ORGANIZATIONID is left False.
				' Under this mapping, a program is identified by its id alone, with the
				' organization as a plain column.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProgramId", "CLINICPROGRAMID", True, "Int32", fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.NumericId))
				' The property is named ProgramId here, as in ClinicProgramMapping, but
				' ClinicProgramId in ClinicProgramLocationMapping for the same CLINICPROGRAMID
				' column.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OrganizationId", "ORGANIZATIONID", False, "Int32", fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.NumericId))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", dataType:=DataType.String, length:=20, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Create))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", dataType:=DataType.DateTime, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DateCreate))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", dataType:=DataType.String, length:=20, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modify))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", dataType:=DataType.DateTime, fieldType:=DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DateModify))
			End With

			' Returns the newly built collection, so each caller owns its copy.
			Return m
		End Function

	End Class

End Namespace
