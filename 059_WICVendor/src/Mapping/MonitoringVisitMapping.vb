' Maps MONITORINGVISIT rows; InterviewedRepMapping and MonitoringAreaMapping tag its
' MONITORINGVISITID column as ParentID. The key is flagged True with no generator or Identity tag.
' Yes/no answers use the Boolean type name over one-character columns. The audit columns sit
' between the visit fields and the high-risk fields.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class MonitoringVisitMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        	Dim mappings As New FieldMappings

        	With mappings
            		.TableName = "MONITORINGVISIT"
           			.Add(New FieldMapping("MonitoringVisitId", "MONITORINGVISITID", True, "Int32", DataType.Int, 9))
            		.Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.NVarChar, 6))
            		' MonitorResourceID is tagged ParentID although its flag is False, and
            		' HighRiskCriteriaId below carries the same tag, so this mapping has two
            		' ParentID fields.
            		.Add(New FieldMapping("MonitorResourceID", "MonitorResourceID", False, "Int32", DataType.Int, 10, FieldMapping.FieldTypeEnum.ParentID))
            		.Add(New FieldMapping("VisitDate", "VISITDATE", False, "Date", DataType.DateTime, 0))
            		.Add(New FieldMapping("IsComplianceBuyRecommended", "RECOMMENDCOMPBUY", False, "Boolean", DataType.NVarChar, 1))
            		.Add(New FieldMapping("IsOnsite", "PHYSICALLYONSITE", False, "Boolean", DataType.NVarChar, 1))
            		' Comments allows 4000 characters, far wider than any other text column in
            		' these mappings.
            		.Add(New FieldMapping("Comments", "COMMENTS", False, "String", DataType.NVarChar, 4000))
            		.Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.NVarChar, 1))
			.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.NVarChar, 20, FieldMapping.FieldTypeEnum.CreateUserID))
            		.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            		.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.NVarChar, 20, FieldMapping.FieldTypeEnum.ModifyUserID))
            		.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            		.Add(New FieldMapping("ApplyHighRiskCriteria", "APPLYHIGHRISKCRITERIA", False, "Boolean", DataType.NVarChar, 1))
            		.Add(New FieldMapping("HighRiskCriteriaId", "HIGHRISKCRITERIAID", False, "Int32", DataType.Int, 10, FieldMapping.FieldTypeEnum.ParentID))

        	End With

        	Return mappings
    	End Function

End Class
End Namespace
