' Defines how an order request is stored in ORDERREQUEST: a generated key, the vendor id, order,
' due and cancel dates, status, reference, cancel reason, orderer, amount and the four audit
' columns. GetMappings first configures a value generator for the OrderRequestId key, then adds
' the entries and returns the set. Each call builds everything afresh. ExternalVendorId and
' OrderAmount are flagged RequiredField, while the dates, codes and text fields pass only a type
' and a length.
Imports System.Threading
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Inventory.Mapping

Public Class OrderRequestMapping
    Inherits MappingBase


    ''' <summary>
    ''' Each call reads the current user name again, so a set built for each request carries that
    ''' request's user, while a cached set keeps the name of whoever built it first.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings

        Dim theMappings As New FieldMappings

        ' Uses the same generator setup as the other GetNextValue mappings: the Function method,
        ' the function name GetNextValue and a keycode of OrderRequest.
        Dim theValueGenerator As New DRALENIA.BPDS.ValueGenerator
        theValueGenerator.By = DRALENIA.BPDS.ValueGenerator.Method.Function
        theValueGenerator.Function = "GetNextValue"

        'Create the value generator parameters
        theValueGenerator.Parameters.Add("keycode", "OrderRequest")
        ' Evaluated here, when GetMappings runs, not when the generator later fires.
        theValueGenerator.Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
        ' The empty OrderRequestId parameter has the same name as OutputPropertyName below, which
        ' names the property that receives the generated key.
        theValueGenerator.Parameters.Add("OrderRequestId", "")

        ' Create mode ties the generator to the creation of a record.
        theValueGenerator.On = DRALENIA.BPDS.ValueGenerator.Mode.Create
        theValueGenerator.OutputPropertyName = "OrderRequestId"

        With theMappings

            .TableName = "ORDERREQUEST"

            'Will not be automatically inserted or updated because option=isKeyField 
            .Add(New FieldMapping("OrderRequestId", _
                                  "ORDERREQUESTID", _
                                  True, _
                                  "Int32", _
                                  DataType.Integer, _
                                  0, _
                                  theValueGenerator))
            .Add(New FieldMapping("ExternalVendorId", _
                                  "EXTERNALVENDORID", _
                                  False, _
                                  "Int32", _
                                  DataType.Integer, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.RequiredField))
            ' OrderDate and DueDate pass no field type, so unlike ExternalVendorId they are not
            ' flagged RequiredField.
            .Add(New FieldMapping("OrderDate", _
                                  "ORDERDATE", _
                                  False, _
                                  "Date", _
                                  DataType.DateTime, _
                                  0))
            .Add(New FieldMapping("DueDate", _
                                  "DUEDATE", _
                                  False, _
                                  "Date", _
                                  DataType.DateTime, _
                                  0))
            ' From here, property and column names differ: StatusCode is stored in STATUS,
            ' RefNumber in REFERENCENBR and CancelReasonCode in CANCELREASON, so SQL against the
            ' table must use the column names.
            .Add(New FieldMapping("StatusCode", _
                                  "STATUS", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  2))
            .Add(New FieldMapping("RefNumber", _
                                  "REFERENCENBR", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  20))
            ' CancelDate and CancelReasonCode carry no field type, so neither is flagged
            ' RequiredField.
            .Add(New FieldMapping("CancelDate", _
                                  "CANCELDATE", _
                                  False, _
                                  "Date", _
                                  DataType.DateTime, _
                                  0))
            .Add(New FieldMapping("CancelReasonCode", _
                                  "CANCELREASON", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  2))
            ' OrderedBy holds up to 60 characters, three times the 20 allowed for the audit
            ' user-id columns.
            .Add(New FieldMapping("OrderedBy", _
                                 "ORDEREDBY", _
                                 False, _
                                 "String", _
                                 DataType.String, _
                                 60))
			' OrderAmount is the only entry here flagged RequiredField that is not an id.
			.Add(New FieldMapping("OrderAmount", _
								 "ORDERAMOUNT", _
								 False, _
								 "Decimal", _
								 DataType.Integer, _
								 0, _
								 FieldMapping.FieldTypeEnum.RequiredField))
			' The audit entries that follow are recognised by their field types, with 20-character
			' user ids and CREATEDTTM and MODIFYDTTM for the dates.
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

        ' The set returned holds one generator instance, which carries the user name read at the
        ' start of this call.
        Return theMappings

    End Function


End Class


End Namespace
