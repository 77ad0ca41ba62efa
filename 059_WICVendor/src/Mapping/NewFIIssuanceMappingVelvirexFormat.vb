' Maps the same issuance columns as NewFIIssuanceMapping from a second view and adds two
' identifying columns. GetMappings returns a new FieldMappings with eleven entries, and the first
' nine match the other class argument for argument. No entry has its Boolean argument set to True.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    ''' <summary>
    ''' Has the same nine fields as NewFIIssuanceMapping, read from the _VELVIREX_FORMAT view, plus
    ''' AgencyId and StateWicId. Keep the shared fields identical in both classes.
    ''' </summary>
    Public Class NewFIIssuanceMappingVelvirexFormat
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Each call builds a new FieldMappings, so a caller that changes the returned collection
        ''' does not affect later calls.
        ''' </summary>
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim mappings As New FieldMappings
            With mappings
                .TableName = "V_EOD_BANKING_NEW_FI_ISSUANCE_VELVIREX_FORMAT"
                ' FoodInstrumentSetId is the only entry marked PrimaryKeyOnly, even though its
                ' Boolean argument is False like every other entry here.
                .Add(New FieldMapping("FoodInstrumentSetId", "FoodInstrumentSetId", False, "Int32", DataType.Int32, , FieldMapping.FieldTypeEnum.PrimaryKeyOnly))
                .Add(New FieldMapping("SerialNo", "SerialNo", False, "String", DataType.String, 8))
                .Add(New FieldMapping("FirstUseDate", "FirstUseDate", False, "Date", DataType.Datetime, 0))
                .Add(New FieldMapping("LastUseDate", "LastUseDate", False, "Date", DataType.Datetime, 0))
                .Add(New FieldMapping("PrintedFDTU", "PrintedFDTU", False, "Date", DataType.Datetime, 0))
                ' The property name Programcode keeps its lower-case c here too, so both classes
                ' expose the same property name.
                .Add(New FieldMapping("Programcode", "ProgramCode", False, "String", DataType.String, 1))
                .Add(New FieldMapping("IsPharmacyAllowed", "PharmacyAllowed", False, "String", DataType.String, 1))
                .Add(New FieldMapping("IsComplianceBuy", "ComplianceBuy", False, "String", DataType.String, 1))
                .Add(New FieldMapping("FoodInstrumentType", "FoodInstrumentType", False, "String", DataType.String, 10))
                ' AgencyId and StateWicId come only from this view, as strings of 5 and 8
                ' characters; code shared with NewFIIssuanceMapping cannot rely on them.
                .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.String, 5))
                .Add(New FieldMapping("StateWicId", "StateWicId", False, "String", DataType.String, 8))
            End With
            Return mappings

        End Function
    End Class

End Namespace
