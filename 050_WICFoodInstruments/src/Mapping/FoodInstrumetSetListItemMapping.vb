' Maps the V_OUTSTANDINGSETS view into list items holding a member name, state WIC id, set id, and
' use and issue dates. No entry is flagged True, and there is no generator or audit column.
Imports DRALENIA

Namespace Mapping
Public Class FoodInstrumetSetListItemMapping
    Inherits BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
        Dim mappings As New BPDS.DataAccess.FieldMappings

        With mappings
            .TableName = "V_OUTSTANDINGSETS"
            ' "DateTime" here is the same .NET type as the "Date" used in the other mappings.
            .Add(New BPDS.DataAccess.FieldMapping("FirstUseDate", "FirstUseDate", False, "DateTime", BPDS.DataAccess.DataType.datetime, 0))
            .Add(New BPDS.DataAccess.FieldMapping("MemberName", "MemberName", False, "String", BPDS.DataAccess.DataType.VarChar, 60))
            .Add(New BPDS.DataAccess.FieldMapping("LastUseDate", "LastUseDate", False, "DateTime", BPDS.DataAccess.DataType.datetime, 0))
            ' IssuedDate arrives as a string of up to 16 characters rather than as a date, unlike
            ' the two use dates.
            .Add(New BPDS.DataAccess.FieldMapping("IssuedDate", "IssuedDate", False, "String", BPDS.DataAccess.DataType.VarChar, 16))
            .Add(New BPDS.DataAccess.FieldMapping("StateWicId", "StateWICID", False, "String", BPDS.DataAccess.DataType.VarChar, 8))
            .Add(New BPDS.DataAccess.FieldMapping("FoodInstrumentSetId", "FoodInstrumentSetID", False, "Int32", BPDS.DataAccess.DataType.int, 0))
        End With

        Return mappings

    End Function

End Class
End Namespace
