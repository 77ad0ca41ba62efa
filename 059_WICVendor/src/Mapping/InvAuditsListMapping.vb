' Maps V_InvAuditsList, which pairs a vendor's stamp number and trade name with two audit IDs,
' their dates and a completion date. No field is flagged True and no audit columns are mapped.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class InvAuditsListMapping
    Inherits MappingBase

     Public Shared Function GetMappings() As FieldMappings
	Dim mappings As New FieldMappings

	With mappings
		.TableName = "V_InvAuditsList"
        		.Add(New FieldMapping("VENDORID", "VENDORID", False, "String", DataType.NVarChar, 6))
		.Add(New FieldMapping("STAMPNUMBER", "STAMPNUMBER", False, "String", DataType.NVarChar, 7))
		.Add(New FieldMapping("TRADENAME", "TRADENAME", False, "String", DataType.NVarChar, 50))
        	.Add(New FieldMapping("InvAudit1ID", "InvAudit1ID", False, "Int32", DataType.Int, 0))
        	' AuditDate1 and AuditDate2 are ten-character strings, while CompletedDate is a Date,
        	' so only CompletedDate reaches callers as a date value.
        	.Add(New FieldMapping("AuditDate1", "AuditDate1", False, "String", DataType.NVarChar, 10))
		.Add(New FieldMapping("InvAudit2ID", "InvAudit2ID", False, "Int32", DataType.Int, 0))
		.Add(New FieldMapping("AuditDate2", "AuditDate2", False, "String", DataType.NVarChar, 10))
		.Add(New FieldMapping("CompletedDate", "CompletedDate", False, "Date", DataType.DateTime, 0))
	End With

        Return mappings
    End Function

End Class
End Namespace
