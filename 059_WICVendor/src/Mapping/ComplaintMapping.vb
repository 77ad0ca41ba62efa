' GetMappings describes the COMPLAINT table to the data-access layer. It returns a fresh
' FieldMappings that names the table and lists, in order, each property-to-column pair with its
' .NET type name, database type and, for character columns, a length. Several property names
' differ from their columns, so code that filters or sorts must use the property name, which is
' the first argument.
Namespace Mapping
	Public Class ComplaintMapping
		Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
		Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
			Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
			With mappings
				.TableName = "COMPLAINT"
                ' ComplaintId carries True in the third argument as well as the Primary field
                ' type. ComplaintTypeId below is also tagged Primary but passes False.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ComplaintId", "COMPLAINTID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Primary))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReceivedDate", "RECEIVEDDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IncidentDate", "INCIDENTDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ComplaintTypeId", "COMPLAINTTYPEID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Primary))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 6))
				' HighRisk is typed Boolean on the object but stored in a one-character DbChar
				' column, so conversion between the two is left to the data-access layer.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HighRisk", "HIGHRISK", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.DbChar, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecord", "UPDATERECORD", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 1))
				' FollowupStaff and ReportStaff below read FOLLOWUPUSERID and USERID. Both are 20
				' characters, like the audit user columns.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FollowupStaff", "FOLLOWUPUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ComplaintDescription", "COMPLAINTDESCRIPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 4000))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReportStaff", "USERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DoNotCompare))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modify))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
			End With
			Return mappings
		End Function
	End Class
End Namespace
