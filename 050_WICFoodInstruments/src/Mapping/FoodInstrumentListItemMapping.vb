' Builds the mapping for food instrument list rows read from V_FOODINSTRUMENTS, with a default
' sort. Each row combines the instrument's identifiers with the participant's name and the
' instrument's use, issue, void, loss, theft and payment dates. GetMappings creates a new
' FieldMappings and a new OrderbyClause on each call. It fills in the columns, then attaches the
' clause as the collection's OrderBy before returning it.
Imports DRALENIA.BPDS.Utilities
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.FoodInstruments.Components

Namespace Mapping
Public Class FoodInstrumentListItemMapping
    Inherits MappingBase

#Region " Map "


    Public Shared Function GetMappings() As FieldMappings
        Dim fiMaps As New FieldMappings
        ' The clause is created up front but is only filled and attached at the end of the With
        ' block.
        Dim foClause1 As New OrderbyClause

        With fiMaps
            .TableName = "V_FOODINSTRUMENTS"

            ' FoodInstrumentSetId is mapped but not flagged as key. Only FoodInstrumentId is, so
            ' list rows are identified by the instrument alone.
            .Add(New FieldMapping("FoodInstrumentSetId", "FoodInstrumentSetId", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Numeric))

            'PK
            .Add(New FieldMapping("FoodInstrumentId", "FOODINSTRUMENTID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
            .Add(New FieldMapping("HouseholdId", "HouseholdId", False, "String", DataType.String, 8))
            .Add(New FieldMapping("SerialNumber", "SERIALNO", False, "String", DataType.String, 8))

            .Add(New FieldMapping("FirstUseDate", "FIRSTUSEDATE", False, "Date", DataType.DateTime))
            .Add(New FieldMapping("LastUseDate", "LASTUSEDATE", False, "Date", DataType.DateTime))

            .Add(New FieldMapping("IssuedDate", "ISSUEDDATE", False, "Date", DataType.DateTime))

            .Add(New FieldMapping("FirstName", "FirstName", False, "String", DataType.String, 30))
            .Add(New FieldMapping("MiddleInitial", "MiddleInitial", False, "String", DataType.String, 1))
            .Add(New FieldMapping("LastName", "LastName", False, "String", DataType.String, 1))
            .Add(New FieldMapping("VoidedDate", "VoidedDate", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("ReportedStolenDate", "ReportedStolenDate", False, "Date", DataType.DateTime, 0))
            ' Defect 7919
            .Add(New FieldMapping("ReportedLostDate", "ReportedLostDate", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("PaidDate", "PaidDate", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("DeliverySystemType", "DELIVERYSYSTEMTYPE", False, "String", DataType.String, 1))
            .Add(New FieldMapping("AgencyID", "AGENCYID", False, "String", DataType.String, 3))
            .Add(New FieldMapping("ServiceSiteID", "SERVICESITEID", False, "String", DataType.String, 3))

            ' Sort order
            foClause1.Add("LastName", SortDirection.Ascending)
            ' Rows sort by LastName ascending, then by FirstUseDate descending. For example, two
            ' rows for last name Ames with first use dates on the 3rd and the 10th come out with
            ' the 10th first. The sort keys are spelled as the mapped property names, so keep them
            ' in step if a property is renamed.
            foClause1.Add("FirstUseDate", SortDirection.Descending)
            .OrderBy = foClause1

        End With

        Return fiMaps
    End Function

#End Region
End Class
End Namespace
