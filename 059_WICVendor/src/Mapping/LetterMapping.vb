' Maps LETTER rows: vendor, description, a three-character letter type, a one-character
' manually-generated flag, an action date and a file name, plus the four audit columns. The
' LetterId key is flagged True but has neither a value generator nor an Identity tag, unlike
' InterviewedRepMapping and InvAuditMapping, so nothing in this list supplies its value.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class LetterMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        	Dim mappings As New FieldMappings

        	With mappings
            		.TableName = "LETTER"
        			' The size is 9 here, although the Int keys in InterviewedRepMapping and
        			' InvAuditMapping use 0.
        			.Add(New FieldMapping("LetterId", "LETTERID", True, "Int32", DataType.Int, 9))
            		.Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.NVarChar, 6))
            		.Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.NVarChar, 70))
            		.Add(New FieldMapping("LetterType", "LETTERTYPE", False, "String", DataType.NVarChar, 3))
            		.Add(New FieldMapping("ManuallyGenerated", "MANUALLYGENERATED", False, "String", DataType.NVarChar, 1))
            		' The property is named UpdateRecord here, whereas InterviewedRepMapping and
            		' MonitoringVisitMapping map the same UPDATERECORD column to UpdateRecordCode.
            		.Add(New FieldMapping("UpdateRecord", "UPDATERECORD", False, "String", DataType.NVarChar, 1))
            		.Add(New FieldMapping("ActionDate", "ACTIONDATE", False, "Date", DataType.DateTime, 0))
            		.Add(New FieldMapping("FileName", "FILENAME", False, "String", DataType.NVarChar, 35))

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
