Imports System
Imports WIC.CaseloadMgmt.ListItems
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping
Public Class ClinicActivityListItemMapping
	Inherits MappingBase

	Public Shared Function GetMappings() As FieldMappings
		Dim mappings As FieldMappings = New FieldMappings
		With mappings
			.TableName = "V_CLINIC_ACTIVITY"
            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
            .Add(New FieldMapping("AgencyName", "AGENCYNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
            .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
            .Add(New FieldMapping("ServiceSiteName", "SERVICESITENAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
            ' The counts are Int32 with size 0. Several property names spell out what the column
            ' abbreviates; for example, EducationCnt reads EDUCNT, TerminationCnt reads TERMCNT
            ' and ActualParticipationCnt reads ACTUALPARTCNT.
            .Add(New FieldMapping("FoodBenefitCnt", "FOODBENEFITCNT", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
            .Add(New FieldMapping("NewCertCnt", "NEWCERTCNT", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
            .Add(New FieldMapping("SubCertCnt", "SUBCERTCNT", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
            .Add(New FieldMapping("EducationCnt", "EDUCNT", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
            .Add(New FieldMapping("TerminationCnt", "TERMCNT", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
            .Add(New FieldMapping("ActualParticipationCnt", "ACTUALPARTCNT", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
            ' TransferInCnt and TransferOutCnt read columns spelled TRANFERINCNT and
            ' TRANFEROUTCNT, so a text search for TRANSFER will not find them.
            .Add(New FieldMapping("TransferInCnt", "TRANFERINCNT", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
            .Add(New FieldMapping("TransferOutCnt", "TRANFEROUTCNT", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
            ' CYM is mapped as a plain Int32 under the same name on both sides.
            .Add(New FieldMapping("CYM", "CYM", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
        End With
		Return mappings
	End Function
End Class
End Namespace
