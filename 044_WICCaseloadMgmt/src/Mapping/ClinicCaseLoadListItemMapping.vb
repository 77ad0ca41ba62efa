Imports System
Imports WIC.CaseloadMgmt.ListItems
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping
Public Class ClinicCaseLoadListItemMapping
	Inherits MappingBase

	Public Shared Function GetMappings() As FieldMappings
		Dim mappings As FieldMappings = New FieldMappings
		With mappings
			.TableName = "V_CLINIC_WICSTATUS_BASE_CASELOAD"
            ' The property names here capitalise only their first word; for example,
            ' Totalassignedcaseload maps to the column TotalAssignedCaseLoad.
            ' AgencyCaseLoadListItemMapping instead uses names such as CaseLoadTotalAssigned.
            .Add(New FieldMapping("ServicesiteId", "ServiceSiteId", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
            .Add(New FieldMapping("Totalassignedcaseload", "TotalAssignedCaseLoad", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("Pregnantcaseload", "PregnantCaseLoad", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("Childcaseload", "ChildCaseLoad", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("Infantcaseload", "InfantCaseLoad", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("Nonbreastfeedingcaseload", "NonBreastFeedingCaseLoad", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("Breastfeedingcaseload", "BreastFeedingCaseLoad", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            ' AgencyId comes after the counts rather than first. Its size of 3, and the size of 50
            ' for the site name, match those used for agency and site fields elsewhere in this
            ' folder.
            .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
            .Add(New FieldMapping("ServicesiteName", "ServiceSiteName", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
        End With
		Return mappings
	End Function
End Class
End Namespace
