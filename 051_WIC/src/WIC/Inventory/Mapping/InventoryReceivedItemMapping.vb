' Builds the three-column mapping, ProductId, Quantity and ReceivedDate, for the
' V_INVENTORY_RECEIVED view on each call. No value generator or audit column is configured, and
' every mapping has False as its third argument.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Inventory.Mapping
    ''' <summary>
    ''' Maps the received inventory view to code
    ''' </summary>
    Public Class InventoryReceivedItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim maps As New FieldMappings

            With maps
                ' Only ProductId carries a FieldTypeEnum tag; Quantity and ReceivedDate use the
                ' short overload.
                .TableName = "V_INVENTORY_RECEIVED"
                .Add(New FieldMapping( _
                    "ProductId", _
                    "ProductId", _
                    False, _
                    "Int32", _
                    DataType.adInteger, 0, _
                    FieldMapping.FieldTypeEnum.Persistant))
                .Add(New FieldMapping( _
                    "Quantity", _
                    "Quantity", _
                    False, _
                    "Int32", _
                    DataType.adInteger, 0))
                ' ReceivedDate is a date column with a size of 0, like every other date mapping
                ' shown.
                .Add(New FieldMapping( _
                        "ReceivedDate", _
                        "RECEIVEDDATE", _
                        False, _
                        "Date", _
                        DataType.adDate, 0))
            End With

            ' A new FieldMappings with 3 mappings is returned each call.
            Return maps
        End Function
    End Class
End Namespace
