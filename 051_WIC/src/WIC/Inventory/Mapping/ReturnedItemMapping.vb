' Maps a returned inventory item onto the InventoryReturnedItem table, with a key produced on
' creation by a generator that calls GetNextInventoryItemId. Unlike the order and product
' mappings, this generator is given a machine id from WIC.Common.Utilities instead of a keycode
' and a user name, along with the empty output parameter. ProductId and Quantity are flagged
' RequiredField, while the date, notes, RManNumber and serial number pass only a type and a
' length. The four audit entries close the set.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Inventory.Mapping


Public Class ReturnedItemMapping
    Inherits MappingBase

    ''' <summary>
    ''' Each call asks for the machine id again and builds new objects, so nothing is shared between
    ''' calls.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings

        ' Declared without New and assigned only after the generator is configured, so it is
        ' Nothing until then.
        Dim theMappings As FieldMappings

        'Set value generator
        Dim theValueGenerator As New DRALENIA.BPDS.ValueGenerator
        theValueGenerator.By = DRALENIA.BPDS.ValueGenerator.Method.Function
        ' The function name differs from the GetNextValue used by the other generated keys, so
        ' this key comes from a separate function.
        theValueGenerator.Function = "GetNextInventoryItemId"

        'Create the value generator parameters
        theValueGenerator.Parameters.Add("MachineId", WIC.Common.Utilities.GetMachineId)
        ' The empty parameter has the same name as OutputPropertyName, the property that is to
        ' receive the new key.
        theValueGenerator.Parameters.Add("InventoryReturnedItemId", "")

        ' Create mode ties the generator to record creation.
        theValueGenerator.On = DRALENIA.BPDS.ValueGenerator.Mode.Create
        theValueGenerator.OutputPropertyName = "InventoryReturnedItemId"

        theMappings = New FieldMappings
        With theMappings

            ' The table name is given in mixed case, unlike the upper-case names in the other
            ' table mappings.
            .TableName = "InventoryReturnedItem"

            .Add(New FieldMapping("InventoryReturnedItemId", _
                                  "INVENTORYRETURNEDITEMID", _
                                  True, _
                                  "Int32", _
                                  DataType.Integer, _
                                  0, _
                                  theValueGenerator))


            ' This entry passes the type name Integer where the other files pass Int32, and in
            ' Visual Basic both name System.Int32.
            .Add(New FieldMapping("ProductId", _
                                  "PRODUCTID", _
                                  False, _
                                  "Integer", _
                                  DataType.Integer, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.RequiredField))

            ' ReturnedDate passes no field type, so it is not flagged RequiredField, unlike
            ' ProductId and Quantity.
            .Add(New FieldMapping("ReturnedDate", _
                                  "RETURNEDDATE", _
                                  False, _
                                  "Date", _
                                  DataType.DateTime, _
                                  0))


            ' Notes allows up to 400 characters, the largest length in these mappings.
            .Add(New FieldMapping("Notes", _
                                  "NOTES", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  400))

            ' RManNumber allows 25 characters and SerialNbr 20.
            .Add(New FieldMapping("RManNumber", _
                                  "RMANUMBER", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  25))

            .Add(New FieldMapping("SerialNbr", _
                                  "SERIALNBR", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  20))

            ' Quantity, like ProductId, passes the type name Integer and is flagged RequiredField.
            .Add(New FieldMapping("Quantity", _
                                         "QUANTITY", _
                                         False, _
                                         "Integer", _
                                         DataType.Integer, _
                                         0, _
                                         FieldMapping.FieldTypeEnum.RequiredField))

            ' The audit entries are recognised by field type, with 20-character user ids and the
            ' CREATEDTTM and MODIFYDTTM date columns.
            .Add(New FieldMapping("CreateUserId", _
                                "CREATEUSERID", _
                                False, _
                                "String", _
                                DataType.String, _
                                20, _
                                FieldMapping.FieldTypeEnum.CreateUserId))

            .Add(New FieldMapping("CreateDate", _
                                  "CREATEDTTM", _
                                  False, _
                                  "Date", _
                                  DataType.DateTime, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.CreateDate))

            .Add(New FieldMapping("ModifyUserId", _
                                  "MODIFYUSERID", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  20, _
                                  FieldMapping.FieldTypeEnum.ModifyUserId))


            .Add(New FieldMapping("ModifyDate", _
                                  "MODIFYDTTM", _
                                  False, _
                                  "Date", _
                                  DataType.DateTime, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.ModifyDate))

        End With

        ' The returned set holds the generator together with the machine id read during this call.
        Return theMappings

    End Function

End Class


End Namespace
