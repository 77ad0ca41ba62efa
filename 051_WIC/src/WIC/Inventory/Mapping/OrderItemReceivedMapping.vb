' Builds the field mappings that tie an order-item-received object's properties to the
' ORDERITEMRECEIVED table, along with a value generator that supplies the key when a record is
' created. GetMappings is the only member, and each call makes a new FieldMappings and a new
' generator, so no state is shared between calls. The key entry carries the generator. The order,
' item, quantity and date entries are flagged RequiredField, and the last four entries carry the
' audit field types for the creating and modifying user and date.
Imports System.Threading
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Inventory.Mapping

Public Class OrderItemReceivedMapping
    Inherits MappingBase

    ''' <summary>
    ''' Returns a fresh mapping set on each call, so a caller that keeps the result also keeps the
    ''' user name that was captured when it was built.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings

        Dim theMappings As New FieldMappings

        ' The generator is set to the Function method with the function name GetNextValue. It
        ' passes OrderItemReceived as keycode, the same parameter that the other GetNextValue
        ' mappings fill with their own entity name.
        Dim theValueGenerator As New DRALENIA.BPDS.ValueGenerator
        theValueGenerator.By = DRALENIA.BPDS.ValueGenerator.Method.Function
        theValueGenerator.Function = "GetNextValue"

        'Create the value generator parameters
        theValueGenerator.Parameters.Add("keycode", "OrderItemReceived")
        ' The user name is read from the calling thread's principal while GetMappings runs, not
        ' when a record is saved, so a set built under one user and reused later still sends that
        ' first user's name.
        theValueGenerator.Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
        ' An empty value is registered under the same name that OutputPropertyName gives below,
        ' and that property is the one named to receive the generated key.
        theValueGenerator.Parameters.Add("OrderItemReceivedId", "")

        ' Mode.Create ties this generator to the creation of a record.
        theValueGenerator.On = DRALENIA.BPDS.ValueGenerator.Mode.Create
        theValueGenerator.OutputPropertyName = "OrderItemReceivedId"

        With theMappings

            .TableName = "ORDERITEMRECEIVED"

            'Will not be automatically inserted or updated because option=isKeyField 
            .Add(New FieldMapping("OrderItemReceivedId", _
                                  "ORDERITEMRECEIVEDID", _
                                  True, _
                                  "Int32", _
                                  DataType.Integer, _
                                  0, _
                                  theValueGenerator))
            ' This entry and the next two Int32 entries, like ReceivedDate, pass
            ' FieldTypeEnum.RequiredField. Numeric and date entries pass a length of 0, while
            ' string entries pass their column size.
            .Add(New FieldMapping("OrderRequestId", _
                                  "ORDERREQUESTID", _
                                  False, _
                                  "Int32", _
                                  DataType.Integer, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.RequiredField))
            .Add(New FieldMapping("OrderItemId", _
                                  "ORDERITEMID", _
                                  False, _
                                  "Int32", _
                                  DataType.Integer, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.RequiredField))
            .Add(New FieldMapping("Quantity", _
                                  "QUANTITY", _
                                  False, _
                                  "Int32", _
                                  DataType.Integer, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.RequiredField))
            ' ReceivedDate is a plain required field, so the receipt date supplied is stored as given.
            .Add(New FieldMapping("ReceivedDate", _
                                  "RECEIVEDDATE", _
                                  False, _
                                  "Date", _
                                  DataType.DateTime, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.RequiredField))
            ' Audit entries are identified by field type rather than by name. The user-id columns
            ' take 20 characters, and the date properties CreateDate and ModifyDate are stored in
            ' CREATEDTTM and MODIFYDTTM.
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

        Return theMappings

    End Function

End Class


End Namespace
