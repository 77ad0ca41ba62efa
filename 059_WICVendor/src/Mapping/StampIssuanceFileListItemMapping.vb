' Maps the columns of the V_EOD_STAMP_ISSUANCE view to properties of the same spelling, as a
' FieldMappings set built anew on each GetMappings call; no audit fields are mapped.
Option Strict On
Option Explicit On


Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

	''' <summary>
	''' Maps to V_EOD_STAMP_ISSUANCE view.
	''' </summary>
	Public Class StampIssuanceFileListItemMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As DataAccess.FieldMappings
			Dim mappings As New FieldMappings

			With mappings
				.TableName = "V_EOD_STAMP_ISSUANCE"

				.Add(New FieldMapping("VendorID", "VendorID", False, "String", DataType.String, 6))
				' StampIssuanceId carries the Primary tag although its third argument is False, so
				' the boolean and the tag disagree and code reading only the boolean won't treat
				' it as a key.
				.Add(New FieldMapping("StampIssuanceId", "StampIssuanceId", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Primary))
				.Add(New FieldMapping("EffectiveDate", "EffectiveDate", False, "Date", DataType.DateTime, 0))
				.Add(New FieldMapping("BankTermDate", "BankTermDate", False, "Date", DataType.DateTime, 0))

			End With
			Return mappings
		End Function

	End Class

End Namespace
