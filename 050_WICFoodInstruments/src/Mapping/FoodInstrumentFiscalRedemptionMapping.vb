' Maps the V_FOODINSTRUMENT_FISCAL_REDEMPTIONS view to FoodInstrumentFiscalRedemption for reading
' paid food instruments. Rows are grouped by fiscal year, quarter and month and carry grantee,
' agency and service-site IDs and names, StateWicId, serial number, paid date and amount, status
' and use dates. Every property has the same name as its column, no field is tagged with a
' FieldTypeEnum and no sort order is set. A new FieldMappings is built on every call.
Namespace Mapping
'''<summary>Mapping definition class for entity FoodInstrumentFiscalRedemption.</summary>
Public Class FoodInstrumentFiscalRedemptionMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    '''<summary>
    ''' Returns the field mappings for entity FoodInstrumentFiscalRedemption
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        Dim mappings As DRALENIA.BPDS.DataAccess.FieldMappings

        mappings = New DRALENIA.BPDS.DataAccess.FieldMappings
        With mappings

            .TableName = "V_FOODINSTRUMENT_FISCAL_REDEMPTIONS"

            ' The three fiscal period fields are Int32 over NumberLong and use the overload
            ' without a length, as do the date fields and PaidAmount below.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FiscalYear", "FiscalYear", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FiscalQuarter", "FiscalQuarter", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FiscalMonth", "FiscalMonth", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("GranteeId", "GranteeId", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 11))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("GranteeName", "GranteeName", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 50))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AgencyId", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 3))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyName", "AgencyName", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 50))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 3))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 50))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "StateWicId", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 8))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SerialNumber", "SerialNumber", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 8))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PaidDate", "PaidDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType))
            ' PaidAmount is a Decimal property declared with DataType.NumberLong, the same pairing
            ' FoodDistributionItemMapping uses for its prices.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PaidAmount", "PaidAmount", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.NumberLong))
            ' WicStatus holds the one-character code and WicStatusDescription holds its text, up
            ' to 20 characters. Both come straight from the view, so this mapping does no lookup
            ' of its own.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatus", "WicStatus", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatusDescription", "WicStatusDescription", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Priority", "Priority", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))
            ' ParticipationDate is a six-character String rather than a Date, as in
            ' FISetHistoryItemMapping, while FirstDateToUse and LastDateToUse below are Date
            ' fields.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ParticipationDate", "ParticipationDate", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 6))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FirstDateToUse", "FirstDateToUse", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LastDateToUse", "LastDateToUse", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType))

        End With

        Return mappings

    End Function

End Class
End Namespace 'WIC.FoodInstruments.Mapping
