' Maps the InvAudit table, whose InvAuditID is tagged Identity and flagged True. Besides the audit
' user and date columns, it carries delivery and deposit text of up to 100 characters each and a
' last deposit date. After the audit block come the event, vendor, completion and UPC fields.
' Flag-like values such as FirstVisit and UseUPC are stored as one-character strings, not
' Booleans.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class InvAuditMapping
    Inherits MappingBase

     Public Shared Function GetMappings() As FieldMappings
	Dim mappings As New FieldMappings

	With mappings
		.TableName = "InvAudit"
		.Add(New FieldMapping("InvAuditID", "InvAuditID", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Identity))
        	.Add(New FieldMapping("FirstVisit", "FirstVisit", False, "String", DataType.NVarChar, 1))
        	.Add(New FieldMapping("UserId", "UserId", False, "String", DataType.NVarChar, 20))
        	.Add(New FieldMapping("AuditDate", "AuditDate", False, "Date", DataType.DateTime, 0))
		.Add(New FieldMapping("Deliveries", "Deliveries", False, "String", DataType.NVarChar, 100))
		.Add(New FieldMapping("Deposits", "Deposits", False, "String", DataType.NVarChar, 100))
		.Add(New FieldMapping("LastDepositDate", "LastDepositDate", False, "Date", DataType.DateTime, 0))

        	'Audit fields
		.Add(New FieldMapping("CREATEUSERID", "CREATEUSERID", False, "String", DataType.NVarChar, 20, FieldMapping.FieldTypeEnum.CreateUserID))
		.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
		.Add(New FieldMapping("MODIFYUSERID", "MODIFYUSERID", False, "String", DataType.NVarChar, 20, FieldMapping.FieldTypeEnum.ModifyUserID))
		.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

		' EventID and CompletedFollowupID are plain Int32 values with no ParentID tag, so nothing
		' in this list marks them as links to other rows.
		.Add(New FieldMapping("EventID", "EventID", False, "Int32", DataType.Int, 0))
        ' VendorID maps to the upper-case VENDORID column with six characters, the same width used
        ' in LetterMapping and MonitoringVisitMapping.
        .Add(New FieldMapping("VendorID", "VENDORID", False, "String", DataType.NVarChar, 6))
		.Add(New FieldMapping("CompletedDate", "CompletedDate", False, "Date", DataType.DateTime, 0))
        	.Add(New FieldMapping("CompletedFollowupID", "CompletedFollowupID", False, "Int32", DataType.Int, 0))
		.Add(New FieldMapping("UseUPC", "UseUPC", False, "String", DataType.NVarChar, 1))

	End With

        Return mappings
    End Function

End Class
End Namespace
