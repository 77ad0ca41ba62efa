' Builds the field list that binds a certification id and its start, end and effective dates to
' columns of the CERTCONTACT table.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class CertRiskFactorListItemMapping

	Public Shared Function GetMappings() As FieldMappings
		Dim mappings As New FieldMappings
		With mappings
			.TableName = "CERTCONTACT"
			' Only CertificationId gets True as the third argument and an explicit field type.
			.Add(New FieldMapping("CertificationId", "CERTIFICATIONID", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
			.Add(New FieldMapping("StartDate", "CERTSTARTDATE", False, "Date", DataType.DbDate))
			.Add(New FieldMapping("EndDate", "CERTENDDATE", False, "Date", DataType.DbDate))
			.Add(New FieldMapping("EffectiveDate", "CERTEFFECTIVEDATE", False, "Date", DataType.DbDate))
		End With
		Return mappings
	End Function

End Class
End Namespace
