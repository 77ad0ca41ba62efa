' Builds the column map for InvAuditEntry rows as a FieldMappings collection from a shared
' function, so no instance is needed. Each FieldMapping pairs a property name with a column name,
' a flag, a type name, a database type and a size, and some entries also carry a field-type tag.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class InvAuditEntryMapping
    Inherits MappingBase

     ''' <summary>
     ''' Column map for InvAuditEntry, one counted item within an inventory audit.
     ''' </summary>
     Public Shared Function GetMappings() As FieldMappings
	Dim mappings As New FieldMappings

	With mappings
		.TableName = "InvAuditEntry"
		' Only this entry passes True and the Identity tag.
		.Add(New FieldMapping("InvAuditEntryID", "InvAuditEntryID", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Identity))
		' InvAuditID ties the entry to its InvAudit row but carries no parent-link tag.
		.Add(New FieldMapping("InvAuditID", "InvAuditID", False, "Int32", DataType.Int, 0))
		.Add(New FieldMapping("DistributionItemID", "DistributionItemID", False, "Int32", DataType.Int, 0))
        	' The size is given for NVarChar columns and is 0 for the fixed-width ones.
        	.Add(New FieldMapping("UPCCode", "UPCCode", False, "String", DataType.NVarChar, 20))
        	.Add(New FieldMapping("Price", "Price", False, "Decimal", DataType.Int, 0))
		.Add(New FieldMapping("ShelfCnt", "ShelfCnt", False, "Int32", DataType.Int, 0))
		.Add(New FieldMapping("StorageCnt", "StorageCnt", False, "Int32", DataType.Int, 0))

        	'Audit fields
		.Add(New FieldMapping("CREATEUSERID", "CREATEUSERID", False, "String", DataType.NVarChar, 20, FieldMapping.FieldTypeEnum.CreateUserID))
		' The property name and column name differ here, as they do for ModifyDate.
		.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
		.Add(New FieldMapping("MODIFYUSERID", "MODIFYUSERID", False, "String", DataType.NVarChar, 20, FieldMapping.FieldTypeEnum.ModifyUserID))
		.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

	End With

        ' Each call builds and returns a new collection.
        Return mappings
    End Function

End Class
End Namespace
