' Maps the same three VENDOR columns as VendorComboItemMapping and adds CurrentStatus. The two
' mappings must be changed together if the shared fields change.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class VendorComboItemMappingWithStatus
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mapping As New FieldMappings

        With mapping
            .TableName = "VENDOR"

            .Add(New FieldMapping("VendorId", "VENDORID", True, "String", DataType.String, 6))
            .Add(New FieldMapping("TradeName", "TRADENAME", False, "String", DataType.String, 50))
            .Add(New FieldMapping("StampNumber", "STAMPNUMBER", False, "String", DataType.String, 7))
            ' CurrentStatus is read as a one-character string code, with no FieldTypeEnum role.
            .Add(New FieldMapping("CurrentStatus", "CURRENTSTATUS", False, "String", DataType.String, 1))
        End With

        Return mapping
    End Function

End Class
End Namespace
