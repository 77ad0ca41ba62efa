' Maps three columns of the VENDOR table to combo items, with VendorId flagged True and no audit
' fields. VendorComboItemMappingWithStatus maps the same three columns plus CurrentStatus.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class VendorComboItemMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mapping As New FieldMappings

        With mapping
            .TableName = "VENDOR"

            .Add(New FieldMapping("VendorId", "VENDORID", True, "String", DataType.String, 6))
            .Add(New FieldMapping("TradeName", "TRADENAME", False, "String", DataType.String, 50))
            .Add(New FieldMapping("StampNumber", "STAMPNUMBER", False, "String", DataType.String, 7))

        End With

        Return mapping
    End Function
End Class
End Namespace
