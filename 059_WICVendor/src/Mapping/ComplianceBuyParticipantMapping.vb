' Maps COMPLIANCEBUYPARTICIPANT with the eight-character StateWicId as its only True-flagged
' field. The other fields are name, birth date, a one-character WIC status, household id and the
' audit columns. Each shared field has the same length as in ComplianceBuyMapping, so a value that
' fits one table fits the other.
Namespace Mapping
	Public Class ComplianceBuyParticipantMapping
		Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
		Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
			Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
			With mappings
				.TableName = "COMPLIANCEBUYPARTICIPANT"
				' Nothing in this mapping generates StateWicId; no ValueGenerator is attached to
				' it.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", True, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 8))

				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FirstName", "FIRSTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LastName", "LASTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 25))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DateOfBirth", "DATEOFBIRTH", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatusCode", "WICSTATUS", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DoNotCompare))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modify))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
                ' HouseHoldID comes after the audit fields, and the order of the Add calls is the
                ' order of the FieldMappings collection.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HouseHoldID", "HOUSEHOLDID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 8))

            End With
			Return mappings
		End Function
	End Class
End Namespace
