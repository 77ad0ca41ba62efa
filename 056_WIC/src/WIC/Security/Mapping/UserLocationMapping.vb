' Maps properties to columns of V_USERLOCATIONS, keeping the result in a shared field so the set
' is built once and then reused by every caller. No value generator is attached, and every string
' column uses a fixed-length ANSI type.
Namespace WIC.Security.Mapping
Public Class UserLocationMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    ''' <summary>
    ''' Holds the cached set and stays Nothing until the first GetMappings call.
    ''' </summary>
    Private Shared Mappings As DRALENIA.BPDS.DataAccess.FieldMappings

    ''' <summary>
    ''' Builds the mapping set on the first call. Every later call returns that same instance.
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        If Mappings Is Nothing Then
            ' The set is filled in a local variable and stored in the shared field only after all
            ' seven mappings are added.
            Dim built As New DRALENIA.BPDS.DataAccess.FieldMappings

            With built
                .TableName = "V_USERLOCATIONS"
                ' LocationId is the only mapping whose third argument is True; its length is 4,
                ' which matches the four bytes of an Int32.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LocationId", "LocationID", True, "Integer", DRALENIA.BPDS.DataAccess.DataType.Int32, 4))
                ' ClinicId and AgencyId use fixed-length ANSI columns of exactly 3 characters.
                ' UserId uses 20 and CheckoutUser uses 10.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicId", "ServiceSiteID", False, "String", DRALENIA.BPDS.DataAccess.DataType.AnsiStringFixedLength, 3))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AgencyID", False, "String", DRALENIA.BPDS.DataAccess.DataType.AnsiStringFixedLength, 3))
                ' Both name columns use a length of 40.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyName", "AgencyName", False, "String", DRALENIA.BPDS.DataAccess.DataType.AnsiStringFixedLength, 40))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicName", "ClinicName", False, "String", DRALENIA.BPDS.DataAccess.DataType.AnsiStringFixedLength, 40))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UserId", "UserID", False, "String", DRALENIA.BPDS.DataAccess.DataType.AnsiStringFixedLength, 20))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CheckoutUser", "CheckoutUser", False, "String", DRALENIA.BPDS.DataAccess.DataType.AnsiStringFixedLength, 10))
            End With
            Mappings = built
        End If

        Return Mappings
    End Function
End Class
End Namespace
