' Describes the columns of the new food instrument issuance view for reading. GetMappings builds a
' new FieldMappings and adds one entry per view column. Property and column names match except for
' the two Is-prefixed properties and the case of Programcode.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    ''' <summary>
    ''' Maps rows of the V_EOD_BANKING_NEW_FI_ISSUANCE view. No column is flagged True.
    ''' NewFIIssuanceMappingVelvirexFormat repeats these nine fields, so a change here must be made
    ''' there too.
    ''' </summary>
    Public Class NewFIIssuanceMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim mappings As New FieldMappings
            With mappings
                .TableName = "V_EOD_BANKING_NEW_FI_ISSUANCE"
                ' FoodInstrumentSetId is the only entry given a FieldTypeEnum value, and it omits
                ' the length argument that the other entries pass.
                .Add(New FieldMapping("FoodInstrumentSetId", "FoodInstrumentSetId", False, "Int32", DataType.Int32, , FieldMapping.FieldTypeEnum.PrimaryKeyOnly))
                .Add(New FieldMapping("SerialNo", "SerialNo", False, "String", DataType.String, 8))
                ' All three date entries pass a length of 0, unlike the key entry, which leaves
                ' that argument empty.
                .Add(New FieldMapping("FirstUseDate", "FirstUseDate", False, "Date", DataType.Datetime, 0))
                .Add(New FieldMapping("LastUseDate", "LastUseDate", False, "Date", DataType.Datetime, 0))
                .Add(New FieldMapping("PrintedFDTU", "PrintedFDTU", False, "Date", DataType.Datetime, 0))
                ' The property is spelled Programcode with a lower-case c, so code that looks the
                ' property up by name must use that spelling.
                .Add(New FieldMapping("Programcode", "ProgramCode", False, "String", DataType.String, 1))
                ' IsPharmacyAllowed and IsComplianceBuy are declared as one-character String
                ' properties, not Boolean.
                .Add(New FieldMapping("IsPharmacyAllowed", "PharmacyAllowed", False, "String", DataType.String, 1))
                .Add(New FieldMapping("IsComplianceBuy", "ComplianceBuy", False, "String", DataType.String, 1))
                .Add(New FieldMapping("FoodInstrumentType", "FoodInstrumentType", False, "String", DataType.String, 10))
            End With
            Return mappings

        End Function
    End Class

End Namespace
