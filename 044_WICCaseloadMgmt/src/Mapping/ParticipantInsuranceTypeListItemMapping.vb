' Maps the V_PARTICIPANT_INSURANCE_TYPE_ITEMS view onto a list item. It holds county, insurance
' type and medical home type, each as a code with its description, followed by counts per
' participant category and a ParticipationCYM value. GetMappings is shared and stateless, and each
' call returns a new FieldMappings.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

	Public Class ParticipantInsuranceTypeListItemMapping
		Inherits MappingBase

#Region " Interface "

		Public Shared Function GetMappings() As FieldMappings

			Dim mappings As New FieldMappings

			With mappings
				.TableName = "V_PARTICIPANT_INSURANCE_TYPE_ITEMS"

				' The item name CountCode maps to the COUNTYCD column; it is used as it stands.
				.Add(New FieldMapping("CountCode", "COUNTYCD", False, "String", DataType.String, 3))
				.Add(New FieldMapping("CountyName", "COUNTYNAME", False, "String", DataType.String, 30))
				.Add(New FieldMapping("InsuranceType", "INSURANCETYPE", False, "String", DataType.String, 1))
				' Each one-character code is followed by its 135-character description column:
				' INSURANCETYPE pairs with INSURANCE, and MEDICALHOMETYPE pairs with MEDICALHOME.
				.Add(New FieldMapping("InsuranceDecription", "INSURANCE", False, "String", DataType.String, 135))
				.Add(New FieldMapping("MedicalHomeType", "MEDICALHOMETYPE", False, "String", DataType.String, 1))
				.Add(New FieldMapping("MedicalHomeTypeDescription", "MEDICALHOME", False, "String", DataType.String, 135))
				' All six numeric entries, from COUNTINFANTS through ParticipationCYM, are tagged
				' FieldTypeEnum.Read and pass 0 as their size.
				.Add(New FieldMapping("CountInfants", "COUNTINFANTS", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
				.Add(New FieldMapping("CountChildren", "COUNTCHILDREN", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("CountPregnant", "COUNTPREGNANT", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("CountBreastFed", "COUNTBREASTFED", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("CountNonBreastFed", "COUNTNONBREASTFED", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("ParticipationCYM", "ParticipationCYM", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
			End With

			Return mappings

		End Function

#End Region

	End Class

End Namespace
