' Maps the V_VOIDED_FOODINSTRUMENTS source to agency, void reason and void date fields for voided
' food instrument list rows, with no sort order added.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.FieldMapping

Namespace Mapping

	Public Class VoidedFIListItemMapping
		Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

#Region "Public Shared Methods"
		Public Shared Function GetMappings() As FieldMappings
			Dim fms As New FieldMappings With {
				.TableName = "V_VOIDED_FOODINSTRUMENTS"
					}
			fms.Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.Varchar, 3))
			fms.Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.Varchar, 50))
			' VoidedReasonCode allows 141 characters, far wider than the three-character AgencyId.
			fms.Add(New FieldMapping("VoidedReasonCode", "VoidedReasonCode", False, "String", DataType.Varchar, 141))
            fms.Add(New FieldMapping("VoIdedDate", "VoidedDate", False, "Date", DataType.Date, 0))
			Return fms
		End Function
#End Region
	End Class

End Namespace
