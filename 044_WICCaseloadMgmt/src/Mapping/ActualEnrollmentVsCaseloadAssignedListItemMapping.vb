' Builds the column map that ties a list item's properties to the columns of
' V_ENROLLED_VS_CASELOAD_ASSIGNED. Each entry pairs a property name with a column name, a type
' name, a DataAccess type and a size. GetMappings is shared, so it needs no instance, and it fills
' a new FieldMappings on each call, so no two callers share one. Eight string entries come first,
' then four Int32 counts tagged FieldTypeEnum.Other.
Imports System
Imports WIC.CaseloadMgmt.ListItems
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping
Public Class ActualEnrollmentVsCaseloadAssignedListItemMapping
	Inherits MappingBase

	Public Shared Function GetMappings() As FieldMappings
		Dim mappings As FieldMappings = New FieldMappings
		With mappings
			.TableName = "V_ENROLLED_VS_CASELOAD_ASSIGNED"
            ' The property CountCode reads the COUNTY column. The last number is the string size,
            ' 3 here and 50 for COUNTYDESC; the Int32 entries below pass 0.
            .Add(New FieldMapping("CountCode", "COUNTY", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
            .Add(New FieldMapping("CountyDesc", "COUNTYDESC", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
			.Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
            .Add(New FieldMapping("ServiceSiteName", "SERVICESITENAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
            .Add(New FieldMapping("WicStatusCode", "WICSTATUS", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 1))
            .Add(New FieldMapping("WicStatusDesc", "WICSTATUSDESC", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 25))
            .Add(New FieldMapping("MunicipalityCode", "MUNICIPALITY", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 4))
            .Add(New FieldMapping("MunicipalityDesc", "MUNICIPALITYDESC", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 35))
            ' From here on, each entry adds FieldTypeEnum.Other after its size of 0, while the
            ' string entries above leave that argument out.
            .Add(New FieldMapping("WicStatusOrder", "WICSTATUSOrder", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("CaseloadAssigned", "CASELOADASSIGNED", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("ActualEnrolled", "ACTUALENROLLED", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("ParticipationCYM", "PARTICIPATIONCYM", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
        End With
		Return mappings
	End Function
End Class
End Namespace
