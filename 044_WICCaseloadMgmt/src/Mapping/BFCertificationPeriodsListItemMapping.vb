Imports System
Imports WIC.CaseloadMgmt.ListItems
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping
Public Class BFCertificationPeriodsListItemMapping
	Inherits MappingBase

	Public Shared Function GetMappings() As FieldMappings
		Dim mappings As FieldMappings = New FieldMappings
		With mappings
			.TableName = "V_BF_CERTIFICATION_PERIODS"
            .Add(New FieldMapping("AgencyId", "AgencyID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
            .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
            ' StateCode reads the lower-case column statecd with a size of 2, while the other
            ' columns here use mixed case.
            .Add(New FieldMapping("StateCode", "statecd", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 2))
            ' CertEffectiveDate is a Date entry with size 0 and passes no FieldTypeEnum, unlike
            ' the audit dates in the table mappings.
            .Add(New FieldMapping("CertEffectiveDate", "CertEffectiveDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))
            .Add(New FieldMapping("ServiceSiteId", "ServiceSiteID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
            ' The four counts split the data by first versus second six months and by on versus
            ' not on WIC, and their property and column names are identical.
            .Add(New FieldMapping("CountBF1stSixMonthsOnWIC", "CountBF1stSixMonthsOnWIC", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("CountBF1stSixMonthsNotOnWIC", "CountBF1stSixMonthsNotOnWIC", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("CountBF2ndSixMonthsOnWIC", "CountBF2ndSixMonthsOnWIC", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
            .Add(New FieldMapping("CountBF2ndSixMonthsNotOnWIC", "CountBF2ndSixMonthsNotOnWIC", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Other))
        End With
		Return mappings
	End Function
End Class
End Namespace
