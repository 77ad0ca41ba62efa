Imports System
Imports WIC.CaseloadMgmt.ListItems
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping
Public Class AgencyCaseLoadListItemMapping
	Inherits MappingBase

	Public Shared Function GetMappings() As FieldMappings
		Dim mappings As FieldMappings = New FieldMappings
		With mappings
			.TableName = "V_AGENCY_WICSTATUS_BASE_CASELOAD"
            ' Here the column names are mixed case and equal the property names for AgencyId and
            ' AgencyName, with string sizes of 3 and 50.
            .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
            .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
            ' The count properties put their words in a different order from their columns; for
            ' example, CaseLoadTotalAssigned reads TotalAssignedCaseLoad, so renaming either side
            ' means keeping this pairing by hand.
            .Add(New FieldMapping("CaseLoadTotalAssigned", "TotalAssignedCaseLoad", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("CaseLoadPregnant", "PregnantCaseLoad", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("CaseLoadChild", "ChildCaseLoad", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("CaseLoadInfant", "InfantCaseLoad", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("CaseLoadNonBreastFeeding", "NonBreastFeedingCaseLoad", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("CaseLoadBreastFeeding", "BreastFeedingCaseLoad", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
        End With
		Return mappings
	End Function
End Class
End Namespace
