Imports System
Imports WIC.CaseloadMgmt.ListItems
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping
Public Class CaseloadAssignedCompReportedListItemMapping
	Inherits MappingBase

	Public Shared Function GetMappings() As FieldMappings
		Dim mappings As FieldMappings = New FieldMappings
		With mappings
			.TableName = "V_CASELOAD_ASSIGNED_COMP_REPORTED"
            ' The string sizes are 3 for SERVICESITEID and 50 for SERVICESITENAME, the same as in
            ' the other site-level mappings here.
            .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
            .Add(New FieldMapping("ServiceSiteName", "SERVICESITENAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
            .Add(New FieldMapping("AssignedCaseload", "ASSIGNEDCASELOAD", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("AssignedCaseloadSts", "ASSIGNEDCASELOADSTS", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            ' Code and description columns come in pairs. Each code is sized 1, and the
            ' descriptions are sized 8, 20, 17 and 9 in turn.
            .Add(New FieldMapping("WicStatus", "WICSTATUS", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 1))
            .Add(New FieldMapping("WicStatusDesc", "WICSTATUSDESC", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 8))
            .Add(New FieldMapping("WicSubStatus", "WICSUBSTATUS", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 1))
            .Add(New FieldMapping("WicSubStatusDesc", "WICSUBSTATUSDESC", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20))
            .Add(New FieldMapping("Postpartstatus", "POSTPARTSTATUS", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 1))
            .Add(New FieldMapping("Postpartstatusdesc", "POSTPARTSTATUSDESC", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 17))
            .Add(New FieldMapping("Prioritygroup", "PRIORITYGROUP", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 1))
            .Add(New FieldMapping("PriorityGroupDesc", "PRIORITYGROUPDESC", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 9))
            .Add(New FieldMapping("Priority", "PRIORITY", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("PriorityDesc", "PRIORITYDESC", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            ' Among the Int32 entries, only CLCOUNT leaves out the FieldTypeEnum argument.
            .Add(New FieldMapping("CLCount", "CLCOUNT", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
            .Add(New FieldMapping("ParticipationCYM", "PARTICIPATIONCYM", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
        End With
		Return mappings
	End Function
End Class
End Namespace
