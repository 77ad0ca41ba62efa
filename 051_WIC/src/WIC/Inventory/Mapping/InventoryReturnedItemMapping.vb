Imports DRALENIA.BPDS.DataAccess
Namespace WIC.Inventory.Mapping
''' <summary>
''' Maps returned stock to INVENTORYRETURNEDITEM.
''' </summary>
Public Class InventoryReturnedItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings


        Dim mapping As New FieldMappings
        With mapping
            .TableName = "INVENTORYRETURNEDITEM"

            'Create ValueGenerator and populate it properly 
            Dim InventoryReturnedIdMapping As New DRALENIA.BPDS.ValueGenerator
            ' Unlike the other tables, this key comes from GetNextInventoryItemId, which is given
            ' the machine id instead of a keycode and user name.
            With InventoryReturnedIdMapping

                'Set By to use the correct generation method (2=Sequence)
                .By = DRALENIA.BPDS.ValueGenerator.Method.Function

                'Set SequenceName to the name of the Sequence
                .Function = "GetNextInventoryItemId"

                'Add Parameters to be passed into the Sequence 
                .Parameters.Add("MachineId", WIC.Common.Utilities.GetMachineId())
                .Parameters.Add("InventoryReturnedItemId", "")

                'Set On to generate alues On Insert
                .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert

                'Set OutputPropertyName to the Control Property which gets the incoming value. 
                'Leave out if the pk and the field Name are the same !
                '-------------------------------------------------------------------
                .OutputPropertyName = "InventoryReturnedItemId"
            End With

            .Add(New FieldMapping("InventoryReturnedItemId", "INVENTORYRETURNEDITEMID", True, "Int32", DataType.i_, 0, InventoryReturnedIdMapping))
            .Add(New FieldMapping("ProductId", "PRODUCTID", False, "Int32", DataType.i_, 0, FieldMapping.FieldTypeEnum.FK))
            ' ReturnedDate is the date the user enters, stored as given.
            .Add(New FieldMapping("ReturnedDate", "RETURNEDDATE", False, "Date", DataType.dt, 0))
            ' Notes allow 400 characters, RMANUMBER 25 and SERIALNBR 20.
            .Add(New FieldMapping("Notes", "NOTES", False, "String", DataType.s, 400))
            .Add(New FieldMapping("RManNumber", "RMANUMBER", False, "String", DataType.s, 25))
            .Add(New FieldMapping("SerialNbr", "SERIALNBR", False, "String", DataType.s, 20))
            .Add(New FieldMapping("Quantity", "QUANTITY", False, "Int32", DataType.i_, 0, FieldMapping.FieldTypeEnum.FK))


            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.s, 20, FieldMapping.FieldTypeEnum.InsertUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.dt, 0, FieldMapping.FieldTypeEnum.InsertDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.s, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.dt, 0, FieldMapping.FieldTypeEnum.ModifyDate))

        End With

        Return mapping
    End Function
End Class
End Namespace
