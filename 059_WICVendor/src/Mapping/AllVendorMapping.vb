' Maps VendorId (up to 6 characters, the only entry with True as the third argument) and TradeName
' (up to 50 characters) to the V_GETALLVENDOR source, both as VarChar strings.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    ''' <summary>
    ''' Summary description for AllVendorMapping.
    ''' </summary>
    Public Class AllVendorMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim fms As New FieldMappings

            With fms
                .TableName = "V_GETALLVENDOR"
                .Add(New FieldMapping("VendorId", "VENDORID", True, "String", DataType.DBVarChar, 6))
                .Add(New FieldMapping("TradeName", "TRADENAME", False, "String", DataType.DBVarChar, 50))
            End With

            Return fms
        End Function
    End Class
End Namespace
