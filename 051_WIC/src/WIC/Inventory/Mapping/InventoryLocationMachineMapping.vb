' Builds a fresh set of column-to-property mappings for the INVENTORYLOCATIONMACHINES table,
' linking an inventory location id to a name. Its id generator calls GetNextValue with a keycode
' and the current thread principal's name. InventoryMapping and InventoryLocationMapping configure
' the same function, each with its own keycode. Both values are read when GetMappings runs, and
' each call returns new objects.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Common

Namespace WIC.Inventory.Mapping
    ''' <summary>
    ''' Maps the UserName to  the InventoryLocationMachineId
    ''' </summary>
    Public Class InventoryLocationMachineMapping
        Inherits MappingBase

        ''' <summary>
        ''' Shared. A new FieldMappings is returned on each call, with the principal name captured
        ''' at that moment.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings
            Dim maps As New FieldMappings

            Dim vgInventoryLocationMachineId As New DRALENIA.BPDS.ValueGenerator
            With vgInventoryLocationMachineId
                .By = DRALENIA.BPDS.ValueGenerator.Method.GetDatabaseGeneratedKey
                .Function = "GetNextValue"
                ' The keycode is the only generator parameter value that differs from the
                ' GetNextValue setup in InventoryMapping and InventoryLocationMapping, which pass
                ' Inventory and InventoryLocation.
                .Parameters.Add("keycode", "InventoryLocationMachines")
                ' Thread.CurrentPrincipal is read on the thread calling GetMappings. A
                ' FieldMappings built under one principal and reused later still carries that
                ' first name.
                .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
                ' Same string as OutputPropertyName and the id mapping's property. These three
                ' stay identical.
                .Parameters.Add("InventoryLocationMachineId", "")
                .On = DRALENIA.BPDS.ValueGenerator.Mode.InsertAction
                .OutputPropertyName = "InventoryLocationMachineId"
            End With


            With maps
                .TableName = "INVENTORYLOCATIONMACHINES"

                ' The id mapping has True as its third argument and is the only one given the
                ' generator.
                .Add(New FieldMapping( _
                    "InventoryLocationMachineId", _
                    "INVENTORYLOCATIONMACHINEID", _
                    True, _
                    "Int32", _
                    DataType.adInteger, 0, _
                    vgInventoryLocationMachineId))
                .Add(New FieldMapping( _
                        "InventoryLocationId", _
                        "INVENTORYLOCATIONID", _
                        False, _
                        "Int32", _
                        DataType.adInteger, 0, _
                        FieldMapping.FieldTypeEnum.Persistant))
                ' Name also has True as its third argument, so this table has two mappings flagged
                ' that way: the id and Name. Name is a varchar of up to 80 characters.
                .Add(New FieldMapping( _
                     "Name", _
                     "NAME", _
                     True, _
                     "String", _
                     DataType.adVarChar, 80 _
                     ))

                ' The four audit columns use role tags in place of Persistant.
                .Add(New FieldMapping( "CreateUserId", _
                            "CREATEUSERID", _
                            False, _
                            "String", _
                            DataType.adVarChar, _
                            20, _
                            FieldMapping.FieldTypeEnum.CreateUser))

                .Add(New FieldMapping( "CreateDate", _
                            "CREATEDTTM", _
                            False, _
                            "Date", _
                            DataType.adDate, _
                            0, _
                            FieldMapping.FieldTypeEnum.CreateDate))

                .Add(New FieldMapping( "ModifyUserId", _
                            "MODIFYUSERID", _
                            False, _
                              "String", _
                            DataType.adVarChar, _
                            20, _
                            FieldMapping.FieldTypeEnum.ModifyUser))

                .Add(New FieldMapping( "ModifyDate", _
                            "MODIFYDTTM", _
                            False, _
                             "Date", _
                            DataType.adDate, _
                            0, _
                            FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            ' The collection holds 8 mappings in the order added.
            Return maps
        End Function
    End Class
End Namespace
