' Builds the field mappings for special-formula prescription expiration list rows read from
' V_SpeicalFormulaRxExpirationListItems, including a fixed three-level sort order.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.FieldMapping

Namespace Mapping

	Public Class SpecialFormulaRxExpirationListItemMapping
		Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

#Region "Public Shared Methods"
		Public Shared Function GetMappings() As FieldMappings
			Dim fms As New FieldMappings With {
				.TableName = "V_SpeicalFormulaRxExpirationListItems"
			}
			fms.Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.Varchar, 8))
			fms.Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.Varchar, 3))
			fms.Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.Varchar, 50))
            fms.Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.Varchar, 3))
			fms.Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.Varchar, 50))
            fms.Add(New FieldMapping("PrescriptionEndDate", "PrescriptionEndDate", False, "Date", DataType.Date, 0))
			fms.Add(New FieldMapping("ParticipantName", "ParticipantName", False, "String", DataType.Varchar, 48))
			' The Description column appears under the name TypeOfFormula. Every other entry here
			' uses the same name on both sides, apart from letter case.
			fms.Add(New FieldMapping("TypeOfFormula", "Description", False, "String", DataType.Varchar, 60))
			' Rows sort by service site name, then by latest prescription end date first within a
			' site, then by participant name. For example, two rows at one site list the later end
			' date first whatever the participants' names.
			fms.OrderBy.Add("ServiceSiteName", SortDirection.Ascending)
            fms.OrderBy.Add("PrescriptionEndDate", SortDirection.Descending)
			fms.OrderBy.Add("ParticipantName", SortDirection.Ascending)

			Return fms
		End Function
#End Region
	End Class

End Namespace
