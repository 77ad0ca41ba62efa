Imports DRALENIA.BPDS.DataAccess
Namespace WIC.Inventory.Mapping
''' <summary>
''' Maps order lines to ORDERITEM, keyed by the pair OrderRequestId and OrderItemId.
''' </summary>
Public Class OrderItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings


        Dim mapping As New FieldMappings
        With mapping
            .TableName = "ORDERITEM"

            'Create ValueGenerator and populate it properly 
            Dim OrderItemIdMapping As New DRALENIA.BPDS.ValueGenerator
            With OrderItemIdMapping

                'Set By to use the correct generation method (2=Sequence)
                .By = DRALENIA.BPDS.ValueGenerator.Method.Function

                'Set SequenceName to the name of the Sequence
                .Function = "GetNextValue"

                'Add Parameters to be passed into the Sequence 
                .Parameters.Add("keycode", "OrderItem")
                .Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
                .Parameters.Add("OrderItemId", "")

                'Set On to generate alues On Insert
                .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert

                'Set OutputPropertyName to the Control Property which gets the incoming value. 
                'Leave out if the pk and the field Name are the same !
                '-------------------------------------------------------------------
                .OutputPropertyName = "OrderItemId"
            End With


            ' First part of a two-column key and not generated here, so the order request id has
            ' to be set on the item before insert.
            .Add(New FieldMapping("OrderRequestId", "ORDERREQUESTID", True, "Int32", DataType.i_, 0, FieldMapping.FieldTypeEnum.FK))
            ' Only this part of the key is generated, by GetNextValue with the "OrderItem"
            ' keycode.
            .Add(New FieldMapping("OrderItemId", "ORDERITEMID", True, "Int32", DataType.i_, 0, OrderItemIdMapping))
            .Add(New FieldMapping("ProductId", "PRODUCTID", False, "Int32", DataType.i_, 0, FieldMapping.FieldTypeEnum.FK))
            .Add(New FieldMapping("Packaging", "PACKAGING", False, "String", DataType.s, 2))
            .Add(New FieldMapping("Quantity", "QUANTITY", False, "Int32", DataType.i_, 0))
            .Add(New FieldMapping("EstimatedCostEach", "ESTIMATEDCOSTEACH", False, "Decimal", DataType.i_, 0))
            .Add(New FieldMapping("EstimatedCost", "ESTIMATEDCOST", False, "Decimal", DataType.i_, 0))
            ' Property StatusCode is stored in column STATUS as a single character, with
            ' StatusDate alongside.
            .Add(New FieldMapping("StatusCode", "STATUS", False, "String", DataType.s, 1))
            .Add(New FieldMapping("StatusDate", "STATUSDATE", False, "Date", DataType.dt, 0))
            ' A Boolean property stored in a one-character string column.
            .Add(New FieldMapping("FoodFundsUsed", "USEFOODFUNDS", False, "Boolean", DataType.s, 1))

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.s, 20, FieldMapping.FieldTypeEnum.InsertUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.dt, 0, FieldMapping.FieldTypeEnum.InsertDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.s, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.dt, 0, FieldMapping.FieldTypeEnum.ModifyDate))

        End With

        Return mapping
    End Function
End Class
End Namespace
