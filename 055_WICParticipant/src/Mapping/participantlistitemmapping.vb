' Builds the field map for participant list rows read from the V_PARTICIPANT_LIST view. It covers
' identity, certification, termination, clinic, demographic, mother and authorized-representative
' fields. Along with the columns it builds an OrderbyClause that sorts results by name. The map
' and the clause are created fresh on every call and joined only at the end, through the OrderBy
' property.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

	Public Class ParticipantListItemMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As FieldMappings
			Dim mappings As New FieldMappings
			' The sort clause is filled after the field list and is assigned through OrderBy just
			' before the With block closes.
			Dim order As New OrderbyClause

			With mappings
				.TableName = "V_PARTICIPANT_LIST"
				.Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
				.Add(New FieldMapping("HouseholdId", "HOUSEHOLDID", False, "String", DataType.String, 8))
				.Add(New FieldMapping("LastName", "LASTNAME", False, "String", DataType.String, 25))
				.Add(New FieldMapping("FirstName", "FIRSTNAME", False, "String", DataType.String, 20))
				.Add(New FieldMapping("MiddleInitial", "MIDDLEINITIAL", False, "String", DataType.String, 1))
				.Add(New FieldMapping("DateOfBirth", "DATEOFBIRTH", False, "Date", DataType.Date))
				.Add(New FieldMapping("SSN", "SSN", False, "String", DataType.String, 9))
				.Add(New FieldMapping("TerminationDate", "TERMINATEDDATE", False, "Date", DataType.Date))
				.Add(New FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.Date))
				.Add(New FieldMapping("CertDueDate", "CERTIFICATIONDUEDATE", False, "Date", DataType.Date))
				' IsTerminated maps the TERMINATED column as a Boolean of length 1 with the
				' Standard field type, so the flag arrives as a Boolean rather than text.
				.Add(New FieldMapping("IsTerminated", "TERMINATED", False, "Boolean", DataType.Boolean, 1, FieldMapping.FieldTypeEnum.Standard))
				.Add(New FieldMapping("LastDateToUseWicChecks", "LASTCHECKLDTU", False, "Date", DataType.Date))
				.Add(New FieldMapping("IssuanceFrequency", "ISSUANCEFREQUENCY", False, "String", DataType.String, 135))
				.Add(New FieldMapping("OnPremisesDate", "ONPREMISESDTTM", False, "Date", DataType.Date))
				.Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
				.Add(New FieldMapping("ClinicId", "SERVICESITEID", False, "String", DataType.String, 3))
				' CertificationId is an Int32 given length 9, whereas the insurance totals pass 0.
				.Add(New FieldMapping("CertificationId", "CERTIFICATIONID", False, "Int32", DataType.Int32, 9, FieldMapping.FieldTypeEnum.Standard))
				.Add(New FieldMapping("TermReason", "CERTTERMREASON", False, "String", DataType.String, 1))
				.Add(New FieldMapping("CertEffDate", "CERTEFFECTIVEDATE", False, "Date", DataType.Date))
				.Add(New FieldMapping("CertEndDate", "CERTENDDATE", False, "Date", DataType.Date))
				.Add(New FieldMapping("WicStatus", "WICSTATUS", False, "String", DataType.String, 20))
				.Add(New FieldMapping("Gender", "GENDER", False, "String", DataType.String, 135))
				.Add(New FieldMapping("RaceEthnicity", "RACEETHNICITY", False, "String", DataType.String, 3))
				.Add(New FieldMapping("MotherFirstName", "MOTHERFIRSTNAME", False, "String", DataType.String, 20))
				.Add(New FieldMapping("MotherMiddleInitial", "MOTHERMIDDLEINITIAL", False, "String", DataType.String, 1))
				.Add(New FieldMapping("MotherLastName", "MOTHERLASTNAME", False, "String", DataType.String, 25))
				.Add(New FieldMapping("Address", "ADDRESS", False, "String", DataType.String, 50))
				' ExternalID and the three authorized-representative name fields carry the True
				' flag. The other descriptive fields in this map pass False.
				.Add(New FieldMapping("ExternalID", "EXTERNALID", True, "String", DataType.String, 30))
				.Add(New FieldMapping("AuthRepLastName", "AUTHREPLASTNAME", True, "String", DataType.String, 25))
				.Add(New FieldMapping("AuthRepFirstName", "AUTHREPFIRSTNAME", True, "String", DataType.String, 20))
				.Add(New FieldMapping("AuthRepMiddleInitial", "AUTHREPMIDDLEINITIAL", True, "String", DataType.String, 1))
				' MidCertDueDate, MidCertCompleteDate and DuplicateOf use mixed-case column names,
				' which are passed exactly as written. DuplicateOf is eight characters, the same
				' width as StateWicId.
				.Add(New FieldMapping("MidCertDueDate", "MidCertDueDate", False, "Date", DataType.Date))
				.Add(New FieldMapping("MidCertCompleteDate", "MidCertCompleteDate", False, "Date", DataType.Date))
				.Add(New FieldMapping("OnsiteClnId", "ONSITECLNID", False, "String", DataType.String, 9))
				.Add(New FieldMapping("DuplicateOf", "DuplicateOf", False, "String", DataType.String, 8))


				'-- add sort order

				order.Add("LastName") 'default sort direction  
				' Sort keys apply in the order added. Rows that share a LastName are ordered by
				' FirstName, and only a tie there falls to MiddleInitial.
				order.Add("FirstName")
				order.Add("MiddleInitial")
				' The sort keys given above are property names such as LastName, not column names.
				.OrderBy = order

			End With

			Return mappings
		End Function

	End Class
End Namespace
