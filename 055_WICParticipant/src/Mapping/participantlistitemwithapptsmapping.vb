' Builds the field map for participant rows joined with appointment data from the
' V_PARTICIPANT_WITH_APPTS view. It repeats most participant list fields and adds appointment id,
' date, type, resource, time, PAN number and a kept flag. Each row therefore carries a participant
' together with one appointment's fields. An OrderbyClause puts rows in appointment order before
' name order and is attached at the end of the With block.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

	Public Class ParticipantListItemWithApptsMapping
		Inherits MappingBase

		' The issue is that the mapping for Participant list will not return other data
		' requested on the screen 'single appt' NOT in the P List item.

		Public Shared Function GetMappings() As FieldMappings


			' Every call creates a new map and a new sort clause, so a caller's changes to the
			' returned map do not carry into the next call.
			Dim mappings As New FieldMappings
			Dim order As New OrderbyClause

			With mappings


				' Compared with the plain participant list map, this map drops the race, mother,
				' address, external id, mid-certification and onsite clinic fields. It keeps SSN
				' and DuplicateOf.
				.TableName = "V_PARTICIPANT_WITH_APPTS"
				.Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
				.Add(New FieldMapping("HouseholdId", "HOUSEHOLDID", False, "String", DataType.String, 8))
				.Add(New FieldMapping("LastName", "LASTNAME", False, "String", DataType.String, 25))
				.Add(New FieldMapping("FirstName", "FIRSTNAME", False, "String", DataType.String, 20))
				.Add(New FieldMapping("MiddleInitial", "MIDDLEINITIAL", False, "String", DataType.String, 1))
				.Add(New FieldMapping("DateOfBirth", "DATEOFBIRTH", False, "Date", DataType.Date))
				.Add(New FieldMapping("TerminationDate", "TERMINATEDDATE", False, "Date", DataType.Date))
				.Add(New FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.Date))
				.Add(New FieldMapping("CertDueDate", "CERTIFICATIONDUEDATE", False, "Date", DataType.Date))
				.Add(New FieldMapping("IsTerminated", "TERMINATED", False, "Boolean", DataType.Boolean, 1, FieldMapping.FieldTypeEnum.Standard))
				.Add(New FieldMapping("LastDateToUseWicChecks", "LASTCHECKLDTU", False, "Date", DataType.Date))
				.Add(New FieldMapping("IssuanceFrequency", "ISSUANCEFREQUENCY", False, "String", DataType.String, 135))
				.Add(New FieldMapping("OnPremisesDate", "ONPREMISESDTTM", False, "Date", DataType.Date))
				.Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
				.Add(New FieldMapping("ClinicId", "SERVICESITEID", False, "String", DataType.String, 3))
				.Add(New FieldMapping("CertificationId", "CERTIFICATIONID", False, "Int32", DataType.Int32, 9, FieldMapping.FieldTypeEnum.Standard))
				.Add(New FieldMapping("TermReason", "CERTTERMREASON", False, "String", DataType.String, 1))
				.Add(New FieldMapping("CertEffDate", "CERTEFFECTIVEDATE", False, "Date", DataType.Date))
				.Add(New FieldMapping("CertEndDate", "CERTENDDATE", False, "Date", DataType.Date))
				.Add(New FieldMapping("WicStatus", "WICSTATUS", False, "String", DataType.String, 20))
				.Add(New FieldMapping("Gender", "GENDER", False, "String", DataType.String, 135))
				' ApptId is an Int32 of length 9, the same shape as CertificationId.
				.Add(New FieldMapping("ApptId", "APPOINTMENTID", False, "Int32", DataType.Int32, 9, FieldMapping.FieldTypeEnum.Standard))
				.Add(New FieldMapping("ApptDate", "APPOINTMENTDATE", False, "Date", DataType.Date))
				.Add(New FieldMapping("ApptType", "APPOINTMENTTYPE", False, "String", DataType.String, 50))
				.Add(New FieldMapping("Resource", "RESOURCENAME", False, "String", DataType.String, 50))
				.Add(New FieldMapping("SSN", "SSN", False, "String", DataType.String, 9))
				' AppointmentTime is a four-character string rather than a Date, so the time of
				' day is carried separately from ApptDate.
				.Add(New FieldMapping("AppointmentTime", "APPOINTMENTTIME", False, "String", DataType.String, 4))
				.Add(New FieldMapping("PANNumber", "PANNUMBER", False, "String", DataType.String, 20))
				' IsAppointmentKept reads the mixed-case column AppointmentKept as a Boolean of
				' length 1 with the Standard field type, like IsTerminated.
				.Add(New FieldMapping("IsAppointmentKept", "AppointmentKept", False, "Boolean", DataType.Boolean, 1, FieldMapping.FieldTypeEnum.Standard))
				.Add(New FieldMapping("AuthRepLastName", "AUTHREPLASTNAME", True, "String", DataType.String, 25))
				.Add(New FieldMapping("AuthRepFirstName", "AUTHREPFIRSTNAME", True, "String", DataType.String, 20))
				.Add(New FieldMapping("AuthRepMiddleInitial", "AUTHREPMIDDLEINITIAL", True, "String", DataType.String, 1))
				.Add(New FieldMapping("DuplicateOf", "DuplicateOf", False, "String", DataType.String, 8))

				'-- add sort order
				order.Add("APPOINTMENTTIME") 'default sort direction  
				' The first two sort keys are written as the column names APPOINTMENTTIME and
				' APPOINTMENTTYPE, while the three that follow are property names. OrderbyClause
				' receives each string as given.
				order.Add("APPOINTMENTTYPE")
				' Name keys decide order only among rows that share both appointment time and
				' appointment type. Those rows fall to LastName, then FirstName, then
				' MiddleInitial.
				order.Add("LastName")
				order.Add("FirstName")
				order.Add("MiddleInitial")
				' The clause holds five keys when attached: two appointment keys followed by the
				' same three name keys used by the plain participant list map.
				.OrderBy = order

			End With

			Return mappings
		End Function

	End Class
End Namespace
