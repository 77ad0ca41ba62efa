' Builds the field map that ties a direct-shipment notification record to the
' V_DIRECTSHIPMENT_ORDER_NOTIFICATIONS source, one FieldMapping per column. GetMappings creates a
' fresh FieldMappings on each call, names the source, adds eighteen entries and returns it, so
' nothing is shared between calls. Every entry passes False as its third argument and none carries
' an audit field type, unlike the table mappings that follow. Each property name is spelled
' exactly as its column.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class DirectShipmentNotificationItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                .TableName = "V_DIRECTSHIPMENT_ORDER_NOTIFICATIONS"

                ' The trailing number is the column length for string fields. StateWicID allows 8
                ' characters, the same length the other mappings give their StateWicId keys, so a
                ' change to one should be checked against the others.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicID", "StateWicID", False, "String", DataType.String, 8))
                ' IssuedDate is the only entry here added without a length argument, while the
                ' date entries in the other mappings pass 0 instead.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IssuedDate", "IssuedDate", False, "Date", DataType.Date))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DeliverySystemType", "DeliverySystemType", False, "String", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ParticipantFirstName", "ParticipantFirstName", False, "String", DataType.String, 20))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ParticipantMiddleName", "ParticipantMiddleName", False, "String", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ParticipantLastName", "ParticipantLastName", False, "String", DataType.String, 25))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ParticipantPhone", "ParticipantPhone", False, "String", DataType.String, 10))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ShipToAddress", "ShipToAddress", False, "String", DataType.String, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ShipToAddress2", "ShipToAddress2", False, "String", DataType.String, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ShipToCity", "ShipToCity", False, "String", DataType.String, 30))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ShipToStateCD", "ShipToStateCD", False, "String", DataType.String, 2))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ShipToZIPCode", "ShipToZIPCode", False, "String", DataType.String, 10))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SerialNumber", "SerialNumber", False, "String", DataType.String, 8))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ItemID", "ItemID", False, "String", DataType.String, 11))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ItemDescription", "ItemDescription", False, "String", DataType.String, 60))
                ' ItemQuantity is carried as a String of up to 50 characters rather than as Int32,
                ' so any arithmetic on it needs a conversion first.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ItemQuantity", "ItemQuantity", False, "String", DataType.String, 50))
                ' PrintOrder and PrintReceipt are one-character String columns mapped to String
                ' properties, not to Boolean properties as the flag columns in
                ' EducationContactMapping are.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PrintOrder", "PrintOrder", False, "String", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PrintReceipt", "PrintReceipt", False, "String", DataType.String, 1))
            End With
            Return mappings
        End Function
    End Class
End Namespace
