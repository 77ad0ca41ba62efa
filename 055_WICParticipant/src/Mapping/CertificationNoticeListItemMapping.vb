' Builds the list of field-to-column pairs used to read rows of the certification notice view.
' GetMappings makes a new FieldMappings, sets its table name, and adds one FieldMapping per
' property. Each entry gives the property name, the view column, a .NET type name, a database data
' type and a width. Nothing is cached or shared between calls, so each caller gets its own
' collection.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
''' <summary>
''' Maps rows of the V_CERTIFICATIONNOTICE view. No field is flagged True in the third argument.
''' </summary>
Public Class CertificationNoticeListItemMapping
	Inherits MappingBase

	''' <summary>
	''' Returns a new instance on every call, so a caller that changes the returned collection does
	''' not affect what later calls return.
	''' </summary>
	Public Shared Function GetMappings() As FieldMappings
		Dim mappings As New FieldMappings
		With mappings
			' Every column named in the entries below is read from this view, so a new field must
			' be a column of V_CERTIFICATIONNOTICE.
			.TableName = "V_CERTIFICATIONNOTICE"
			' For fixed-length Chars columns the last argument is the exact width, so a StateWicId
			' always spans 8 characters.
			.Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.Chars, 8))
      ' AgencyId and ServiceSiteId share the same 3-character width, and their names share the
      ' same 50-character VarChar width.
      .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.Chars, 3))
      .Add(New FieldMapping("AgencyName", "AGENCYNAME", False, "String", DataType.VarChar, 50))
			' Free-text proof and list fields such as this one allow up to 2000 characters, while
			' the shorter proof fields (IdProof, ResidenceProof) and ExceptionReason are capped at
			' 135.
			.Add(New FieldMapping("AdjunctiveEligibilityProof", "ADJUNCTIVEELIGIBILITYPROOF", False, "String", DataType.VarChar, 2000))
			' AuthRepName reads ALTAUTHREPNAME, the column with no digit. The two alternates read
			' the columns ending in 1 and 2.
			.Add(New FieldMapping("AuthRepName", "ALTAUTHREPNAME", False, "String", DataType.VarChar, 48))
			.Add(New FieldMapping("AltAuthRepName1", "ALTAUTHREPNAME1", False, "String", DataType.VarChar, 48))
			.Add(New FieldMapping("AltAuthRepName2", "ALTAUTHREPNAME2", False, "String", DataType.VarChar, 48))
			' ApplicationDate is filled from PRESUMPTIVEELIGIBILITYDATE.
			.Add(New FieldMapping("ApplicationDate", "PRESUMPTIVEELIGIBILITYDATE", False, "Date", DataType.DbDate, 0))
			.Add(New FieldMapping("BloodWorkResultDate", "BLOODWORKDATE", False, "Date", DataType.DbDate, 0))
			.Add(New FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.DbDate, 0))
			.Add(New FieldMapping("CertEffectiveDate", "CERTEFFECTIVEDATE", False, "Date", DataType.DbDate, 0))
			.Add(New FieldMapping("CertEndDate", "CERTENDDATE", False, "Date", DataType.DbDate, 0))
			.Add(New FieldMapping("DateOfBirth", "DATEOFBIRTH", False, "Date", DataType.DbDate, 0))
			' Int32 entries use the seven-argument constructor and pass FieldTypeEnum.Standard
			' explicitly. String, Date and Boolean entries use the six-argument form.
			.Add(New FieldMapping("EducationContactsCount", "EDUCATIONCONTACTS", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
			' The property and the column are both named EP, so the property name is used exactly
			' as the column gives it.
			.Add(New FieldMapping("EP", "EP", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
			.Add(New FieldMapping("ExceptionReason", "EXCEPTIONREASON", False, "String", DataType.VarChar, 135))
			.Add(New FieldMapping("Gender", "GENDER", False, "String", DataType.Chars, 1))
			.Add(New FieldMapping("Hematocrit", "HEMATOCRIT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
			.Add(New FieldMapping("Hemoglobin", "HEMOGLOBIN", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
			.Add(New FieldMapping("HouseholdSize", "HOUSEHOLDSIZE", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
			.Add(New FieldMapping("IdProof", "IDPROOF", False, "String", DataType.VarChar, 135))
			' IncomeAmount reads YEARLYAMOUNT, and IncomeDate reads SCREENDATE.
			.Add(New FieldMapping("IncomeAmount", "YEARLYAMOUNT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
			.Add(New FieldMapping("IncomeDate", "SCREENDATE", False, "Date", DataType.DbDate, 0))
			.Add(New FieldMapping("IncomeProof", "PROOFOFINCOME", False, "String", DataType.VarChar, 2000))
			' The property type is Boolean while the column is a single character. Turning that
			' character into True or False is left to the code that applies the mapping.
			.Add(New FieldMapping("IsHomeLess", "HOMELESS", False, "Boolean", DataType.Chars, 1))
			.Add(New FieldMapping("IsMigrant", "MIGRANT", False, "Boolean", DataType.Chars, 1))
			.Add(New FieldMapping("Lead", "LEAD", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
			' Length is split into whole inches and eighths. For example, LengthInches 30 with
			' LengthEighths 4 is 30 4/8 = 30.5 inches.
			.Add(New FieldMapping("LengthEighths", "LENGTHEIGHTHS", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
			.Add(New FieldMapping("LengthInches", "LENGTHINCHES", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
			.Add(New FieldMapping("MeasurementDate", "MEASUREMENTDATE", False, "Date", DataType.DbDate, 0))
			' Same CERTASSIGNEDPRIORITY column that CertificationMapping exposes as
			' AssignedPriorityCode.
			.Add(New FieldMapping("Priority", "CERTASSIGNEDPRIORITY", False, "String", DataType.Chars, 1))
			.Add(New FieldMapping("RaceEthnicity", "RACEETHNICITYCODE", False, "String", DataType.Chars, 3))
			.Add(New FieldMapping("ReceivedServices", "RECEIVEDSERVICES", False, "String", DataType.Chars, 2000))
			.Add(New FieldMapping("ReferredServices", "REFERREDSERVICES", False, "String", DataType.Chars, 2000))
			.Add(New FieldMapping("ResidenceProof", "RESIDENCYPROOF", False, "String", DataType.VarChar, 135))
			.Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.Chars, 3))
			.Add(New FieldMapping("ServiceSiteName", "SERVICESITENAME", False, "String", DataType.VarChar, 50))
			.Add(New FieldMapping("Telephone", "TELEPHONE", False, "String", DataType.Chars, 10))
			' WeightOunces is listed before WeightPounds, just as LengthEighths comes before
			' LengthInches. A reader must therefore combine each pair by name, not by position.
			.Add(New FieldMapping("WeightOunces", "WEIGHTOUNCES", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
			' Weight is split into pounds and ounces. For example, 7 pounds 8 ounces is 7 × 16 + 8
			' = 120 ounces.
			.Add(New FieldMapping("WeightPounds", "WEIGHTPOUNDS", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
			.Add(New FieldMapping("Riskfactors", "RISKFACTORS", False, "String", DataType.VarChar, 2000))
			' StateCode is width 3 here, while the household state in the ineligibility view is
			' width 2.
			.Add(New FieldMapping("StateCode", "STATECODE", False, "String", DataType.Chars, 3))
			' A width of 9 holds a five-digit ZIP code together with its four-digit extension only
			' if no hyphen is stored between them.
			.Add(New FieldMapping("ZipCode", "ZIPCODE", False, "String", DataType.Chars, 9))
			.Add(New FieldMapping("CountyCode", "COUNTYCODE", False, "String", DataType.Chars, 3))
			.Add(New FieldMapping("WicCategory", "WICCATEGORY", False, "String", DataType.Chars, 1))
		End With
		' The caller receives the entries in the order they were added.
		Return mappings
	End Function

End Class
End Namespace
