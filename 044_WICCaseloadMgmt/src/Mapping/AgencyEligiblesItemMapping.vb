Imports System
Imports WIC.CaseloadMgmt.ListItems
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping
Public Class AgencyEligiblesItemMapping
	Inherits MappingBase

	Public Shared Function GetMappings() As FieldMappings
		Dim mappings As FieldMappings = New FieldMappings
		With mappings
			.TableName = "AGENCYELIGIBLES"
            ' FISCALYEARID and AGENCYID are the only entries here with True in the third position,
            ' and their string values are sized 4 and 3.
            .Add(New FieldMapping("FiscalYearId", "FISCALYEARID", True, "String", DRALENIA.BPDS.DataAccess.DataType.String, 4))
            .Add(New FieldMapping("AgencyId", "AGENCYID", True, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
            ' These count columns pass no FieldTypeEnum argument, unlike the audit entries below.
            .Add(New FieldMapping("PregnantWomanCount", "PREGNANTWOMEN", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
            .Add(New FieldMapping("PostPartumWomanCount", "POSTPARTUMWOMEN", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
			.Add(New FieldMapping("InfantCount", "INFANTS", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
			.Add(New FieldMapping("ChildrenCount", "CHILDREN", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
			.Add(New FieldMapping("Priority1", "PRIORITY1", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
			.Add(New FieldMapping("Priority2", "PRIORITY2", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
			.Add(New FieldMapping("Priority3", "PRIORITY3", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
			' Each audit column carries its own FieldTypeEnum value, one each for the create user,
			' create date, modify user and modify date. The user ids take size 20 and the dates
			' take 0.
			.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With
		Return mappings
	End Function
End Class
End Namespace
