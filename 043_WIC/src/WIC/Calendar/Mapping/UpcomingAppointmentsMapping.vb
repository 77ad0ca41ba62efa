' Describes how rows of the V_UpcomingAppointments view map onto object fields. GetMappings builds
' a fresh FieldMappings on each call, lists each column with its type and length, and then sets a
' fixed sort order by resource, date and time.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Calendar.Mapping
	Public Class UpcomingAppointmentsMapping
		Inherits MappingBase

		''' <summary>
		''' Returns a new, unshared FieldMappings on every call, so a caller may change the result
		''' without affecting later calls.
		''' </summary>
		Public Shared Function GetMappings() As FieldMappings

			'This creates the container that holds our mapping
			Dim mapping As New FieldMappings

			'The mapping is Table specific and is written to for Views using
			'SQL that aliases the table.
			With mapping
				.TableName = "V_UpcomingAppointments"

				'Do Columns first
				.Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.dtString, 3))
                .Add(New FieldMapping("AppointmentDate", "AppointmentDate", False, "Date", DataType.dtDateTime, 0))
                .Add(New FieldMapping("AppointmentTime", "Appointmenttime", False, "String", DataType.dtString, 4))
				' The extra field type argument marks this integer column as checkbox-style, while
				' the other entries pass no field type.
				.Add(New FieldMapping("AppointmentResourceId", "AppointmentResourceId", _
                   False, "Int32", DataType.dtInteger, 0, FieldMapping.FieldTypeEnum.ftCheckBox_Integer))
				.Add(New FieldMapping("ResourceName", "Resource", False, "String", DataType.dtString, 50))
				.Add(New FieldMapping("StateWicId", "StateWicId", False, "String", DataType.dtString, 8))
				.Add(New FieldMapping("HouseholdId", "HouseholdId", False, "String", DataType.dtString, 8))
				.Add(New FieldMapping("ClinicId", "ServiceSiteID", False, "String", DataType.dtString, 3))
                .Add(New FieldMapping("ClinicName", "ServiceSiteName", False, "String", DataType.dtString, 50))
                .Add(New FieldMapping("MemberName", "MemberName", False, "String", DataType.dtString, 25))

                .Add(New FieldMapping("IsHighRisk", "HIGHRISK", False, "Boolean", DataType.dtCharBoolean, 1))
                .Add(New FieldMapping("IsInterpreterNeeded", "InterpreterNeeded", False, "Boolean", DataType.dtCharBoolean, 1))
                .Add(New FieldMapping("Telephone", "Telephone1", False, "String", DataType.dtString, 10))
                .Add(New FieldMapping("Disability", "Disability", False, "String", DataType.dtCharBoolean, 1))
                .Add(New FieldMapping("TypeDescription", "Description", False, "String", DataType.dtString, 50))

				' Sorting refers to the first names, not the view column names, so renaming an
				' entry's first name means updating these lines too.
				.OrderBy.Add("ResourceName", SortDirection.OrderBy_Ascending)
                .OrderBy.Add("AppointmentDate", SortDirection.OrderBy_Ascending)
                .OrderBy.Add("AppointmentTime", SortDirection.OrderBy_Ascending)

			End With
			Return mapping

		End Function

	End Class


End Namespace
