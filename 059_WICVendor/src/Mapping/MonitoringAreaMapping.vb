' Maps MONITORINGAREA rows, which have two fields flagged True: the MONITORINGVISITID value tagged
' ParentID and a three-character description code. Most outcome properties carry the Boolean type
' name but sit in one-character NVarChar columns. Violation and abuse IDs and a ViolationFound
' flag come after the audit columns.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class MonitoringAreaMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        	Dim mappings As New FieldMappings

        	With mappings
            		.TableName = "MONITORINGAREA"
            		.Add(New FieldMapping("MonitoringVisitId", "MONITORINGVISITID", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.ParentID))
            		' DescriptionCode has the same three-character width as MonitorAreaId in
            		' MonitorAreaMapping.
            		.Add(New FieldMapping("DescriptionCode", "DESCRIPTIONCODE", True, "String", DataType.NVarChar, 3))
            		.Add(New FieldMapping("IsResultsOk", "RESULTSOK", False, "Boolean", DataType.NVarChar, 1))
            		.Add(New FieldMapping("IsAbuseNoted", "ABUSENOTED", False, "Boolean", DataType.NVarChar, 1))
            		' The property spelling IsTechinicalAssistanceGiven differs from the
            		' TECHNICALASSISTANCE column, so callers must use the property name exactly as
            		' written.
            		.Add(New FieldMapping("IsTechinicalAssistanceGiven", "TECHNICALASSISTANCE", False, "Boolean", DataType.NVarChar, 1))
            		.Add(New FieldMapping("IsNotAudited", "NOTAUDITED", False, "Boolean", DataType.NVarChar, 1))
            		' IsCommentsGiven reads the SEENOTES column, whose name does not follow the
            		' property name.
            		.Add(New FieldMapping("IsCommentsGiven", "SEENOTES", False, "Boolean", DataType.NVarChar, 1))
            		.Add(New FieldMapping("IsOutcomeDescribed", "OUTCOMEDESCRIBED", False, "Boolean", DataType.NVarChar, 1))
            		.Add(New FieldMapping("IsOutcomeObserved", "OUTCOMEOBSERVED", False, "Boolean", DataType.NVarChar, 1))
					'Audit fields
            		.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.NVarChar, 20, FieldMapping.FieldTypeEnum.CreateUserID))
            		.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            		.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.NVarChar, 20, FieldMapping.FieldTypeEnum.ModifyUserID))
            		.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
					.Add(New FieldMapping("ViolationId", "VIOLATIONID", False, "Int32", DataType.Int, 9))
					.Add(New FieldMapping("AbuseId", "ABUSEID", False, "Int32", DataType.Int, 9))
					' The ViolationFound column keeps its mixed-case spelling, unlike the
					' upper-case columns above it.
					.Add(New FieldMapping("ViolationFound", "ViolationFound", False, "Boolean", DataType.NVarChar, 1))
        	End With

        	Return mappings
    	End Function

End Class
End Namespace
