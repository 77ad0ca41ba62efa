' Maps columns of the V_NON_PARTICIPATION_REASON view onto a list item, one FieldMapping per
' column. The shared GetMappings method is the only member and keeps no state, so each call builds
' and returns a new FieldMappings that the caller can change without affecting later calls.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

	Public Class NonParticipationReasonListItemMapping
		Inherits MappingBase

#Region " Interface "

		''' <summary>
		''' Builds eleven entries. Five are text columns with sizes from 1 to 135, and six are
		''' numeric or date columns whose size argument is 0.
		''' </summary>
		Public Shared Function GetMappings() As FieldMappings

			Dim mappings As New FieldMappings

			With mappings
				.TableName = "V_NON_PARTICIPATION_REASON"

				.Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("AgencyName", "AGENCYNAME", False, "String", DataType.String, 50))
                ' The column name is in lower case here, unlike the names around it, and is passed
                ' as written.
                .Add(New FieldMapping("StateCode", "statecd", False, "String", DataType.String, 2))
                .Add(New FieldMapping("CertTermReasonCode", "CERTTERMREASON", False, "String", DataType.String, 1))
                .Add(New FieldMapping("CertTermReasonDesc", "CERTTERMDESC", False, "String", DataType.String, 135))
                ' None of these count columns passes a FieldTypeEnum argument, while the count
                ' columns in the other mappings here are tagged Read.
                .Add(New FieldMapping("CountWomenPregnant", "WOMENP", False, "Int32", DataType.Int32, 0))
                .Add(New FieldMapping("CountWomenBreastFeeding", "WOMENB", False, "Int32", DataType.Int32, 0))
                .Add(New FieldMapping("CountWomenNonBreastfeeding", "WOMENN", False, "Int32", DataType.Int32, 0))
                .Add(New FieldMapping("CountInfants", "INFANTS", False, "Int32", DataType.Int32, 0))
                .Add(New FieldMapping("CountChildren", "CHILDREN", False, "Int32", DataType.Int32, 0))
                .Add(New FieldMapping("CertTermDate", "CERTTERMDATE", False, "Date", DataType.Date, 0))
			End With

			Return mappings

		End Function

#End Region

	End Class

End Namespace
