' Builds a fresh set of column-to-property mappings for the INVENTORYISSUED table each time it is
' called, for the data-access layer to use. GetMappings first sets up a value generator for the id
' column, then adds one FieldMapping per column. Each mapping pairs a property name with a column
' name, a Boolean flag, a .NET type name, a database type and a size. Nothing is cached between
' calls, so the machine id passed to the generator is read again on every call.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Common

Namespace WIC.Inventory.Mapping
    ''' <summary>
    ''' Maps the INVENTORYISSUED table to code and back to database
    ''' </summary>
    Public Class InventoryIssuedMapping
        Inherits MappingBase
        ''' <summary>
        ''' Shared, so callers need no instance. Each call returns a new FieldMappings, so a caller
        ''' that changes the result does not affect the mappings later calls return.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings
            Dim maps As New FieldMappings

            ' The generator is set to get the key from a named database function during insert
            ' actions. It is attached only to the InventoryIssuedId mapping below; every other
            ' column is mapped without one.
            Dim vGInvIssuedId As New DRALENIA.BPDS.ValueGenerator
            With vGInvIssuedId
                .By = DRALENIA.BPDS.ValueGenerator.Method.GetDatabaseGeneratedKey
                .Function = "GetNextInventoryIssuedId"
                ' Utilities.GetMachineId runs here, when the mappings are built, and not later
                ' when an insert happens. A FieldMappings kept and reused holds the machine id
                ' read at build time.
                .Parameters.Add("MachineId", Utilities.GetMachineId)
                ' This parameter name, OutputPropertyName and the first argument of the id mapping
                ' are the same string, InventoryIssuedId. Keep all three identical when renaming.
                .Parameters.Add("InventoryIssuedId", "")
                .On = DRALENIA.BPDS.ValueGenerator.Mode.InsertAction
                .OutputPropertyName = "InventoryIssuedId"
            End With

            With maps
                .TableName = "INVENTORYISSUED"

                ' This is the only mapping in this table with True as its third argument, and the
                ' only one given the value generator in place of a FieldTypeEnum value.
                .Add(New FieldMapping( _
                        "InventoryIssuedId", _
                        "INVENTORYISSUEDID", _
                        True, "Int32", _
                        DataType.adInteger, 0, _
                        vGInvIssuedId))

                .Add(New FieldMapping( _
                        "InventoryId", _
                        "INVENTORYID", _
                        False, "Int32", _
                        DataType.adInteger, 0, _
                        FieldMapping.FieldTypeEnum.Persistant))

                .Add(New FieldMapping( _
                        "InventoryItemId", _
                        "INVENTORYITEMID", _
                        False, "Int32", DataType.adInteger, 0, _
                        FieldMapping.FieldTypeEnum.Persistant))

                .Add(New FieldMapping( _
                        "CustomerId", _
                        "CUSTOMERID", _
                        False, "Int32", _
                        DataType.adInteger, 0, _
                        FieldMapping.FieldTypeEnum.Persistant))

                ' The property name is used exactly as written here. Code that reads or sets it
                ' through this mapping must use the same spelling.
                .Add(New FieldMapping( _
              "InventorIssuedEsignId", _
              "INVENTORYISSUEDESIGNID", _
              False, "Int32", _
              DataType.adInteger, 0, _
              FieldMapping.FieldTypeEnum.Persistant))

                .Add(New FieldMapping( _
                      "ReturnedItemId", _
                      "RETURNEDITEMID", _
                      False, "Int32", _
                      DataType.adInteger, 0, _
                      FieldMapping.FieldTypeEnum.Persistant))

                ' Date and string columns that have no seventh argument use the shorter
                ' FieldMapping overload, so they carry no FieldTypeEnum tag, unlike the Persistant
                ' integer columns.
                .Add(New FieldMapping( _
                        "IssuedDate", _
                        "ISSUEDDATE", _
                        False, "Date", _
                        DataType.adDate, 0))

                .Add(New FieldMapping( _
                        "Quantity", _
                        "QUANTITY", _
                        False, "Int32", _
                        DataType.adInteger, 0, _
                        FieldMapping.FieldTypeEnum.Persistant))

                .Add(New FieldMapping( _
                        "ReturnedDate", _
                        "RETURNEDDATE", _
                        False, "Date", _
                        DataType.adDate, 0))

                ' The return reason code is a varchar of at most 2 characters. A longer code must
                ' also be widened here.
                .Add(New FieldMapping( _
                        "ReturnedreasonCD", _
                        "RETURNEDREASONCD", _
                        False, "String", _
                        DataType.adVarChar, 2))

                ' The four trailing audit columns are tagged CreateUser, CreateDate, ModifyUser
                ' and ModifyDate instead of Persistant. The two date properties map to columns
                ' ending in DTTM, for example CreateDate to CREATEDTTM.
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
            ' The returned collection holds 14 mappings, added in the order written above.
            Return maps
        End Function
    End Class
End Namespace
