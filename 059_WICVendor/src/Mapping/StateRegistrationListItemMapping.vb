' Maps rows of the V_STATE_REGISTRATION_LISTING view to list-item properties: vendor identity,
' physical address, agency, status, peer group, enrollment and termination details. GetMappings
' returns a new FieldMappings set per call. No field has the third argument True and no audit
' fields are mapped.
Option Strict On
Option Explicit On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
	Public Class StateRegistrationListItemMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As DataAccess.FieldMappings
			Dim mappings As New FieldMappings

			With mappings
				.TableName = "V_STATE_REGISTRATION_LISTING"

				.Add(New FieldMapping("VendorId", "VendorId", False, "String", DataType.String, 6))
				.Add(New FieldMapping("VendorName", "VendorName", False, "String", DataType.String, 50))
				.Add(New FieldMapping("PhysicalAddress1", "PhysicalAddress1", False, "String", DataType.String, 50))
				.Add(New FieldMapping("PhysicalAddress2", "PhysicalAddress2", False, "String", DataType.String, 50))
				.Add(New FieldMapping("PhysicalCity", "PhysicalCity", False, "String", DataType.String, 30))
				.Add(New FieldMapping("PhysicalZipCode", "PhysicalZipCode", False, "String", DataType.String, 9))
				.Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.String, 3))
				' IsPrimaryAgency is declared with property type Boolean, but its column is mapped
				' as a one-character DataType.String, so the value must be converted between the
				' two forms when read.
				.Add(New FieldMapping("IsPrimaryAgency", "IsPrimaryAgency", False, "Boolean", DataType.String, 1))
				' Property and column names differ here and for the two termination-reason fields:
				' VendorStatus reads CurrentStatus, TerminationReasonCode reads ReasonCode and
				' TerminationReasonDesc reads ReasonDescription.
				.Add(New FieldMapping("VendorStatus", "CurrentStatus", False, "String", DataType.String, 1))
				.Add(New FieldMapping("PeerGroup", "PeerGroup", False, "String", DataType.String, 50))
				.Add(New FieldMapping("EnrollmentDate", "EnrollmentDate", False, "Date", DataType.DateTime, 0))
				.Add(New FieldMapping("TerminationDate", "TerminationDate", False, "Date", DataType.DateTime, 0))
				.Add(New FieldMapping("TerminationReasonCode", "ReasonCode", False, "String", DataType.String, 3))
				.Add(New FieldMapping("TerminationReasonDesc", "ReasonDescription", False, "String", DataType.String, 50))

			End With

			Return mappings
		End Function

	End Class
End Namespace
