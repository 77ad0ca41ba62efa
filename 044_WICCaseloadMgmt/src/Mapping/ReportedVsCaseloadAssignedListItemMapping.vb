' Maps the V_REPORTED_VS_CASELOAD_ASSIGNED view onto a list item that sets CASELOADASSIGNED beside
' RPTDPARTIC. Both are given per county, service site, WIC status and municipality, and each of
' those comes as a code plus a description. GetMappings is shared and stateless, and each call
' returns a new FieldMappings.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

	Public Class ReportedVsCaseloadAssignedListItemMapping
		Inherits MappingBase

#Region " Interface "

		Public Shared Function GetMappings() As FieldMappings

			Dim mappings As New FieldMappings

			With mappings

                .TableName = "V_REPORTED_VS_CASELOAD_ASSIGNED"

                ' The item name CountCode maps to the column COUNTY here, whereas the
                ' insurance-type mapping uses COUNTYCD for the same item name.
                .Add(New FieldMapping("CountCode", "COUNTY", False, "String", DataType.String, 3))
                .Add(New FieldMapping("CountyDesc", "COUNTYDESC", False, "String", DataType.String, 50))
                .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ServiceSiteDesc", "SERVICESITENAME", False, "String", DataType.String, 50))
				.Add(New FieldMapping("WicStatusCode", "WICSTATUS", False, "String", DataType.String, 1))
				.Add(New FieldMapping("WicStatusDesc", "WICSTATUSDESC", False, "String", DataType.String, 8))
                .Add(New FieldMapping("MunicipalityCode", "MUNICIPALITY", False, "String", DataType.String, 3))
                .Add(New FieldMapping("MunicipalityDesc", "MUNICIPALITYDESC", False, "String", DataType.String, 135))
                ' WICSTATUSORDER is a separate numeric column beside the one-character WICSTATUS
                ' code. All four numeric entries are tagged FieldTypeEnum.Read.
                .Add(New FieldMapping("WicStatusOrder", "WICSTATUSORDER", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("CaseloadAssigned", "CASELOADASSIGNED", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                ' ReportedParticipation reads the abbreviated column RPTDPARTIC.
                .Add(New FieldMapping("ReportedParticipation", "RPTDPARTIC", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("ParticipationCYM", "PARTICIPATIONCYM", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
			End With

			Return mappings

		End Function

#End Region

	End Class

End Namespace
