' Builds the read mapping that binds rows of the V_FISET_HISTORY view to FISetHistoryItem
' properties and sets the default order of those rows. GetMappings creates a new FieldMappings on
' every call. It names the source view and adds one FieldMapping per property, giving its column,
' .NET type name, DataType and length. It then appends two descending sort keys. Nothing is shared
' between calls, so a caller that edits the returned object does not affect later calls.
Namespace Mapping
'''<summary>Mapping definition class for entity FISetHistoryItem.</summary>
Public Class FISetHistoryItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    '''<summary>
    '''Returns the field mappings for entity FISetHistoryItem
    '''</summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        Dim mappings As DRALENIA.BPDS.DataAccess.FieldMappings

        mappings = New DRALENIA.BPDS.DataAccess.FieldMappings
        With mappings

            .TableName = "V_FISET_HISTORY"

            ' FoodinstrumentSetID is the only field here given a FieldTypeEnum (All); every other
            ' field uses the constructor overload without one.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodinstrumentSetID", "FOODINSTRUMENTSETID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.All))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 8))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ParticipationDate", "PARTICIPATIONDATE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 6))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IssuedDate", "ISSUEDDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType, 0))
            ' The properties PFDTU, FDTU and LDTU read the PRINTEDFDTU, FIRSTUSEDATE and
            ' LASTUSEDATE columns. Renaming PFDTU also means updating the first OrderBy key below,
            ' which refers to it by property name, not by column.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PFDTU", "PRINTEDFDTU", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FDTU", "FIRSTUSEDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LDTU", "LASTUSEDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType, 0))
            ' These Boolean properties sit over one-character Text columns, so turning the stored
            ' character into True or False is left to the data-access layer.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CycleAdjust", "CycleAdjust", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Text, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Added", "Added", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Text, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Replacement", "Replacement", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Text, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PackageSize", "PACKAGESIZE", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatus", "WICSTATUS", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyID", "AGENCYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 3))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicID", "SERVICESITEID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 3))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsMailed", "MAILED", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

            ' Rows come newest PFDTU first, and FoodinstrumentSetID breaks ties: two sets with the
            ' same PFDTU and IDs 501 and 498 come back as 501, then 498. The keys are added to the
            ' OrderBy the FieldMappings already holds, and the order they are added in decides
            ' which key is primary.
            .OrderBy.Add("PFDTU", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
            .OrderBy.Add("FoodinstrumentSetID", DRALENIA.BPDS.DataAccess.SortDirection.Descending)

        End With

        Return mappings

    End Function

End Class
End Namespace 'WIC.FoodInstruments.Mapping
