' GetMappings builds a new FieldMappings for a breastfeeding peer counselor contact row and names
' PeerCounselorReferral as the source table. Every left-hand name equals its column name and
' matches a property of the PeerCounselorReferral business object, whose InitObject loads this
' mapping. The four period counts are the only numeric entries.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
	Public Class PeerCounselorBFContactMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As FieldMappings
			Dim mappings As New FieldMappings()
			With mappings
				.TableName = "PeerCounselorReferral"
				.Add(New FieldMapping("AgencyID", "AgencyID", False, "String", DataType.VarChar, 8))
				.Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.VarChar, 8))
				.Add(New FieldMapping("ClinicID", "ClinicID", False, "String", DataType.VarChar, 8))
				.Add(New FieldMapping("ClinicName", "ClinicName", False, "String", DataType.VarChar, 8))
				.Add(New FieldMapping("CounselorID", "CounselorID", False, "String", DataType.VarChar, 10))
				.Add(New FieldMapping("CounselorName", "CounselorName", False, "String", DataType.VarChar, 50))
				.Add(New FieldMapping("StateWICID", "StateWICID", False, "String", DataType.VarChar, 10))
				.Add(New FieldMapping("ParticipantName", "ParticipantName", False, "String", DataType.VarChar, 50))
				.Add(New FieldMapping("ActualDeliveryDate", "ActualDeliveryDate", False, "Date", DataType.VarChar, 10))
				.Add(New FieldMapping("Has311RiskFactor", "Has311RiskFactor", False, "String", DataType.VarChar, 1))
				' Contacts1stPeriod through Contacts4thPeriod are typed Int32 with length 0 and
				' marked Numeric. The matching properties on PeerCounselorReferral are Strings
				' backed by Integer fields and convert with CInt.
				.Add(New FieldMapping("Contacts1stPeriod", "Contacts1stPeriod", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
				.Add(New FieldMapping("Contacts2ndPeriod", "Contacts2ndPeriod", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
				.Add(New FieldMapping("Contacts3rdPeriod", "Contacts3rdPeriod", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
				.Add(New FieldMapping("Contacts4thPeriod", "Contacts4thPeriod", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
				.Add(New FieldMapping("ContactTopic", "ContactTopic", False, "String", DataType.VarChar, 50))
			End With
			Return mappings
		End Function
	End Class
End Namespace
