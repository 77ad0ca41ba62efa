' Maps the V_FOODINSTRUMENTS_IN_BATCH view to FoodInstrumentBatchListItem. Each row carries a food
' instrument's batch, set, household and StateWicId, its serial number, its issue and last-use
' dates, and its voided, stolen, lost and paid dates. GetMappings builds the field list and a
' separate OrderbyClause, then assigns that clause to the mappings so rows are sorted by household
' and then by StateWicId. A fresh object is returned on every call.
Namespace Mapping
'''<summary>Mapping definition class for entity FoodInstrumentBatchListItem.</summary>
Public Class FoodInstrumentBatchListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    '''<summary>
    ''' Returns the field mappings for entity FoodInstrumentBatchListItem
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        Dim mappings As DRALENIA.BPDS.DataAccess.FieldMappings
        ' This clause is built as its own object and attached at the end, which replaces whatever
        ' OrderBy the new FieldMappings started with.
        Dim orderBy As DRALENIA.BPDS.DataAccess.OrderbyClause

        mappings = New DRALENIA.BPDS.DataAccess.FieldMappings
        orderBy = New DRALENIA.BPDS.DataAccess.OrderbyClause
        With mappings

            .TableName = "V_FOODINSTRUMENTS_IN_BATCH"

            ' BatchIssueId, LastUseDate and IssuedDate use the overload with neither a length nor
            ' a FieldTypeEnum, while the other dates pass 0.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BatchIssueId", "BatchIssueID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong))
            ' FoodInstrumentSetId and FoodInstrumentId are the only fields tagged Key.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodInstrumentSetId", "FoodInstrumentSetId", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodInstrumentId", "FOODINSTRUMENTID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 8))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HouseholdId", "HouseholdId", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 8))
            ' The property SerialNumber reads the column SERIALNO, one of the few places here
            ' where the property and column names differ.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SerialNumber", "SERIALNO", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 8))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LastUseDate", "LASTUSEDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IssuedDate", "ISSUEDDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VoidedDate", "VoidedDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReportedStolenDate", "ReportedStolenDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReportedLostDate", "ReportedLostDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PaidDate", "PaidDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DeliverySystemType", "DELIVERYSYSTEMTYPE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VoidReason", "VOIDREASON", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AddedDttm", "AddedDttm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType, 0))

            ' Sort keys use property names and apply in the order added. Households "A1" and "B2"
            ' sort A1 first, and two rows in the same household then sort by StateWicId ascending.
            orderBy.Add("HouseholdId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            orderBy.Add("StateWicId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            ' Assigning the clause is what makes the sort take effect; without this line the keys
            ' built above are never used.
            .OrderBy = orderBy

        End With

        Return mappings

    End Function

End Class
End Namespace 'WIC.FoodInstruments.Mapping
