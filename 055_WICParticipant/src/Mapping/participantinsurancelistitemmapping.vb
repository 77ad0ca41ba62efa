' Maps rows of the V_PARTICIPANTINSURANCES view into insurance list items. Each item holds site
' and county text, the insurance type, certification start and end dates, and five integer totals.
' No field carries the True flag.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

	Public Class ParticipantInsuranceListItemMapping
		Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

		Public Shared Function GetMappings() As FieldMappings
			Dim mappings As New FieldMappings


			With mappings
				.TableName = "V_PARTICIPANTINSURANCES"
				.Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
				' ClinicId and ClinicName read the view's SERVICESITEID and SERVICESITENAME
				' columns, so here the property names differ from the columns they bind to.
				.Add(New FieldMapping("ClinicId", "SERVICESITEID", False, "String", DataType.String, 3))
				.Add(New FieldMapping("ClinicName", "SERVICESITENAME", False, "String", DataType.String, 50))
				.Add(New FieldMapping("County", "COUNTY", False, "String", DataType.String, 30))
				.Add(New FieldMapping("InsuranceType", "INSTYPE", False, "String", DataType.String, 30))
				.Add(New FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.Date, 0))
				.Add(New FieldMapping("CertEndDate", "CERTENDDATE", False, "Date", DataType.Date, 0))
				' The five totals, TOTP through TOTN, are mapped as Standard Int32 fields with
				' length 0. This matches how the two date fields above also pass 0.
				.Add(New FieldMapping("TotalP", "TOTP", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Standard))
				.Add(New FieldMapping("TotalI", "TOTI", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Standard))
				.Add(New FieldMapping("TotalB", "TOTB", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Standard))
				.Add(New FieldMapping("TotalC", "TOTC", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Standard))
				.Add(New FieldMapping("TotalN", "TOTN", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Standard))

			End With

			Return mappings
		End Function

	End Class
End Namespace
