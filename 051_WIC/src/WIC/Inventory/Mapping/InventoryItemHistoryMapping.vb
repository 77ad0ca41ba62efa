' Builds a fresh set of column-to-property mappings for the INVENTORYITEMHISTORY table on every
' call. A value generator is configured for the history id, then one FieldMapping is added per
' column. Apart from the history id and ProductId, its columns carry the same names as those in
' InventoryItemMapping. Those shared columns keep the same widths, except STATUS.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Common

Namespace WIC.Inventory.Mapping
    ''' <summary>
    ''' Maps the INVENTORYITEMHISTORY table to code and back to database
    ''' </summary>
    Public Class InventoryItemHistoryMapping
        Inherits MappingBase
        ''' <summary>
        ''' Shared, and it returns a new FieldMappings on each call. No state is kept between calls.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings
            Dim maps As New FieldMappings

            ' This generator calls its own database function, but with the same MachineId
            ' parameter pattern used for INVENTORYISSUED and INVENTORYITEM.
            Dim vGInvItemHistoryId As New DRALENIA.BPDS.ValueGenerator
            With vGInvItemHistoryId
                .By = DRALENIA.BPDS.ValueGenerator.Method.GetDatabaseGeneratedKey
                .Function = "GetNextInventoryHistoryItemId"
                ' The machine id is read when GetMappings runs, not when the insert happens.
                .Parameters.Add("MachineId", Utilities.GetMachineId)
                ' The name matches OutputPropertyName and the first argument of the id mapping,
                ' InventoryItemHistoryId. These three strings are kept identical.
                .Parameters.Add("InventoryItemHistoryId", "")
                .On = DRALENIA.BPDS.ValueGenerator.Mode.InsertAction
                .OutputPropertyName = "InventoryItemHistoryId"
            End With

            With maps
                .TableName = "INVENTORYITEMHISTORY"

                ' Only the history id mapping has True as its third argument, and only it gets the
                ' value generator.
                .Add(New FieldMapping( _
                        "InventoryItemHistoryId", _
                        "INVENTORYITEMHISTORYID", _
                        True, "Int32", _
                        DataType.adInteger, 0, _
                        vGInvItemHistoryId))

                ' The item and inventory ids are plain Persistant integer columns here. No
                ' generator is attached to them in this table.
                .Add(New FieldMapping( _
                        "InventoryItemId", _
                        "INVENTORYITEMID", _
                        False, "Int32", _
                        DataType.adInteger, 0, _
                        FieldMapping.FieldTypeEnum.Persistant))

                .Add(New FieldMapping( _
                        "InventoryId", _
                        "INVENTORYID", _
                        False, "Int32", _
                        DataType.adInteger, 0, _
                        FieldMapping.FieldTypeEnum.Persistant))

                ' ProductId is the one data column here that INVENTORYITEM's mapping does not
                ' have.
                .Add(New FieldMapping( _
                        "ProductId", _
                        "PRODUCTID", _
                        False, "Int32", _
                        DataType.adInteger, 0, _
                        FieldMapping.FieldTypeEnum.Persistant))

                .Add(New FieldMapping( _
                        "InventoryLocationId", _
                        "INVENTORYLOCATIONID", _
                        False, "int32", _
                        DataType.adInteger, 0, _
                        FieldMapping.FieldTypeEnum.Persistant))

                ' SerialNumber maps to SERIALNBR as a varchar of up to 20 characters, the same
                ' width as in InventoryItemMapping.
                .Add(New FieldMapping( _
                       "SerialNumber", _
                       "SERIALNBR", _
                       False, "String", _
                       DataType.adVarChar, 20))

                ' STATUS here is a fixed char of 1 character, whereas InventoryItemMapping maps
                ' STATUS as a varchar of 2. A two-character status does not fit this width.
                .Add(New FieldMapping( _
                        "Status", _
                        "STATUS", _
                        False, "String", _
                        DataType.adChar, 1))

                .Add(New FieldMapping( _
                        "StatusDate", _
                        "STATUSDATE", _
                        False, "Date", _
                        DataType.adDate, 0))

                .Add(New FieldMapping( _
                       "ConsignedDate", _
                       "CONSIGNEDDATE", _
                       False, "Date", _
                       DataType.adDate, 0))

                ' LoanedLocation holds up to 80 characters, matching the width in
                ' InventoryItemMapping.
                .Add(New FieldMapping( _
                       "LoanedLocation", _
                       "LOANEDLOCATION", _
                       False, "String", _
                       DataType.adVarChar, 80))

                ' The audit columns take the CreateUser, CreateDate, ModifyUser and ModifyDate
                ' tags rather than Persistant.
                .Add(New FieldMapping( _
                        "CreateUserId", _
                        "CREATEUSERID", _
                        False, "String", _
                        DataType.adVarChar, 20, _
                        FieldMapping.FieldTypeEnum.CreateUser))

                .Add(New FieldMapping( _
                        "CreateDate", _
                        "CREATEDTTM", _
                        False, "Date", _
                        DataType.adDate, 0, _
                        FieldMapping.FieldTypeEnum.CreateDate))

                .Add(New FieldMapping( _
                        "ModifyUserId", _
                        "MODIFYUSERID", _
                        False, "String", _
                        DataType.adVarChar, 20, _
                        FieldMapping.FieldTypeEnum.ModifyUser))

                .Add(New FieldMapping( _
                        "ModifyDate", _
                        "MODIFYDTTM", _
                        False, "Date", _
                        DataType.adDate, 0, _
                        FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            ' The returned collection holds 14 mappings in the order added.
            Return maps
        End Function
    End Class
End Namespace
