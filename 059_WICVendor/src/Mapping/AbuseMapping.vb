' Builds the field mappings that tie each abuse property name to its column in the ABUSE table,
' along with its type and length. AbuseId is the only entry with True as the third argument. The
' four audit columns carry FieldTypeEnum markers for the creating and modifying user and date.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

	''' <summary>
	''' Summary description for AbuseMapping.
	''' </summary>
	Public Class AbuseMapping
		Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

		Public Shared Function GetMappings() As FieldMappings
			Dim fms As New FieldMappings

			With fms
				.TableName = "ABUSE"
				.Add(New FieldMapping("AbuseId", "ABUSEID", True, "Int32", DataType.DbInt))
				.Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.DBVarChar, 6))
				.Add(New FieldMapping("MonitorAreaID", "MONITORAREAID", False, "String", DataType.DBVarChar, 3))
				.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.DBVarChar, 20, FieldMapping.FieldTypeEnum.CreateUserId))
				.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DbDateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
				.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.DBVarChar, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
				.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DbDateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
			End With

			Return fms
		End Function
	End Class
End Namespace
