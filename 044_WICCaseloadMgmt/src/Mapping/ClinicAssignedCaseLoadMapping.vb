Imports System
Imports WIC.CaseloadMgmt.ListItems
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping
Public Class ClinicAssignedCaseLoadMapping
	Inherits MappingBase

	Public Shared Function GetMappings() As FieldMappings
		Dim mappings As FieldMappings = New FieldMappings
		With mappings
			.TableName = "ASSIGNEDCASELOADSS"
            ' AGENCYID and SERVICESITEID are the two entries here with True in the third argument.
            .Add(New FieldMapping("AgencyId", "AGENCYID", True, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
            ' The property ClinicId reads the SERVICESITEID column.
            .Add(New FieldMapping("ClinicId", "SERVICESITEID", True, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
            .Add(New FieldMapping("TotalAssignedCaseLoad", "TOTALASSIGNEDCASELOAD", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            ' The audit entries use the same property names, sizes and field types as
            ' AssignedCaseLoadMapping.
            .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With
		Return mappings
	End Function
End Class
End Namespace
