' Describes location records as read from the V_ALLLOCATIONS view: location, clinic and agency IDs
' and names, a checkout user and a clinic flag. GetMappings builds the list once and keeps it in
' the Shared Mappings field. Every later call returns that same instance.
Namespace WIC.Security.Mapping
Public Class LocationMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Private Shared Mappings As DRALENIA.BPDS.DataAccess.FieldMappings

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        If Mappings Is Nothing Then
            Dim built As New DRALENIA.BPDS.DataAccess.FieldMappings

            With built
                .TableName = "V_ALLLOCATIONS"
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LocationId", "LocationID", True, "Integer", DRALENIA.BPDS.DataAccess.DataType.Int32, 4))
                ' LocationId and ClinicId are the only fields passed True as the third argument.
                ' Every other field passes False.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicId", "ServiceSiteID", True, "String", DRALENIA.BPDS.DataAccess.DataType.AnsiStringFixedLength, 3))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AgencyID", False, "String", DRALENIA.BPDS.DataAccess.DataType.AnsiStringFixedLength, 3))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyName", "AgencyName", False, "String", DRALENIA.BPDS.DataAccess.DataType.AnsiStringFixedLength, 40))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicName", "ClinicName", False, "String", DRALENIA.BPDS.DataAccess.DataType.AnsiStringFixedLength, 40))
                ' The name and user fields use AnsiStringFixedLength with sizes 40, 40, 20 and 80,
                ' matching the fixed-length type of the two 3-character ID columns.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CheckoutUser", "CheckoutUser", False, "String", DRALENIA.BPDS.DataAccess.DataType.AnsiStringFixedLength, 20))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LocationName", "LocationName", False, "String", DRALENIA.BPDS.DataAccess.DataType.AnsiStringFixedLength, 80))
                ' The property type is declared as Boolean, while the database type is String of
                ' size 1.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LocationIsClinic", "LocationIsClinic", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.String, 1))
            End With
            Mappings = built
        End If

        Return Mappings
    End Function
End Class
End Namespace
