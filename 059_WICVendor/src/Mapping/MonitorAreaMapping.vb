' Maps the MONITORAREA table, whose True-flagged field is a three-character string code, not an
' integer. Each area has a description of up to 135 characters, an integer sort value, a
' one-character Active flag, a three-character violation type ID and the audit columns.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class MonitorAreaMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        	Dim mappings As New FieldMappings

        	With mappings
            		.TableName = "MONITORAREA"
            		.Add(New FieldMapping("MonitorAreaId", "MONITORAREAID", True, "String", DataType.NVarChar, 3))
            		.Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.NVarChar, 135))
            		' SortValue uses the constructor form without a size argument, the only such
            		' call in these mappings.
            		.Add(New FieldMapping("SortValue", "SORTVALUE", False, "Int32", DataType.Int))
            		.Add(New FieldMapping("Active", "ACTIVE", False, "String", DataType.NVarChar, 1))
            		.Add(New FieldMapping("ViolationTypeID", "VIOLATIONTYPEID", False, "String", DataType.NVarChar, 3))
				'Audit fields
            		.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.NVarChar, 20, FieldMapping.FieldTypeEnum.CreateUserID))
            		.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            		.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.NVarChar, 20, FieldMapping.FieldTypeEnum.ModifyUserID))
            		.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

        	End With

        	Return mappings
    	End Function

End Class
End Namespace
