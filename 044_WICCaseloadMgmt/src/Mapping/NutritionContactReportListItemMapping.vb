' Maps the V_NUTRITION_CONTACTS view onto a list item. Each row has agency, service site and
' education contact type text, plus counts per participant category, a sort code and a
' certification end date. GetMappings is shared and stateless, and every call builds a new
' FieldMappings.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

	Public Class NutritionContactReportListItemMapping
		Inherits MappingBase

#Region " Interface "

		Public Shared Function GetMappings() As FieldMappings

			Dim mappings As New FieldMappings

			With mappings
				.TableName = "V_NUTRITION_CONTACTS"

				.Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("AgencyName", "AGENCYNAME", False, "String", DataType.String, 50))
				.Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ServiceSiteName", "SERVICESITENAME", False, "String", DataType.String, 50))
				.Add(New FieldMapping("EducationContactType", "EDUCATIONCONTACTTYPE", False, "String", DataType.String, 34))
                ' The count columns and SortCode are tagged FieldTypeEnum.Read. Their column names
                ' keep the mixed case of the item names instead of the upper case used for the
                ' text columns above.
                .Add(New FieldMapping("CountPrenatalWomenTrimester1", "CountPrenatalWomenTrimester1", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("CountPrenatalWomenTrimester2", "CountPrenatalWomenTrimester2", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("CountPrenatalWomenTrimester3", "CountPrenatalWomenTrimester3", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("CountNonBreastFed", "CountNonBreastFed", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("CountBreastFed", "CountBreastFed", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                ' The column is spelled CountInFants, which differs in case from the item name
                ' CountInfants; it is passed as written.
                .Add(New FieldMapping("CountInfants", "CountInFants", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("CountChildren", "CountChildren", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("SortCode", "SortCode", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                ' CertEndDate is the only entry tagged FieldTypeEnum.Query instead of Read, which
                ' sets it apart from the counts for any code that checks the tag. It is also the
                ' only date in this mapping.
                .Add(New FieldMapping("CertEndDate", "CERTENDDATE", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.Query))
			End With

			Return mappings

		End Function

#End Region

	End Class

End Namespace
