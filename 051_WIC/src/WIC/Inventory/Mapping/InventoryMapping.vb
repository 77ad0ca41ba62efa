' Builds a fresh set of column-to-property mappings for the INVENTORY table on each call. The key
' is generated by GetNextValue with the keycode Inventory and the current principal's name. The
' other mappings cover the product link, quantity settings, two Boolean flags and audit columns.
' Integer columns differ in whether they carry the Persistant tag, and the Boolean flags sit in
' one-character varchar columns.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Common

Namespace WIC.Inventory.Mapping
    ''' <summary>
    ''' Maps the inventory table to the code and the code back to the table
    ''' </summary>
    Public Class InventoryMapping
        Inherits MappingBase

        ''' <summary>
        ''' Shared, returning a newly built FieldMappings each call.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings
            Dim maps As New FieldMappings

            Dim vgInventoryId As New DRALENIA.BPDS.ValueGenerator
            With vgInventoryId
                .By = DRALENIA.BPDS.ValueGenerator.Method.GetDatabaseGeneratedKey
                .Function = "GetNextValue"
                ' The keycode Inventory sets this generator apart from the GetNextValue setups in
                ' the location mappings.
                .Parameters.Add("keycode", "Inventory")
                ' The principal name is captured at build time on the calling thread, so reusing
                ' the returned object keeps that name.
                .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
                ' Same string as OutputPropertyName and the id mapping's property name.
                .Parameters.Add("InventoryId", "")
                .On = DRALENIA.BPDS.ValueGenerator.Mode.InsertAction
                .OutputPropertyName = "InventoryId"
            End With

            With maps
                .TableName = "INVENTORY"

                ' The only mapping with True as its third argument and the only one with a
                ' generator.
                .Add(New FieldMapping( _
                    "InventoryId", _
                    "INVENTORYID", _
                    True, _
                    "Int32", _
                    DataType.adInteger, 0, _
                    vgInventoryId))

                .Add(New FieldMapping( _
                        "ProductId", _
                        "PRODUCTID", _
                        False, _
                        "Int32", _
                        DataType.adInteger, 0, _
                        FieldMapping.FieldTypeEnum.Persistant))

                ' A Boolean property stored as a one-character varchar. IsTracked below is stored
                ' the same way.
                .Add(New FieldMapping( _
                        "ManageInventoryQty", _
                        "MANAGEINVENTORYQTY", _
                        False, _
                        "Boolean", _
                        DataType.adVarChar, 1))

                ' QuantityinStock uses the short overload, so unlike ReOrderPoint and
                ' InventoryCapacity it has no Persistant tag. The property name's casing is used
                ' as written.
                .Add(New FieldMapping( _
                        "QuantityinStock", _
                        "QUANTITYINSTOCK", _
                        False, _
                        "Int32", _
                        DataType.adInteger, 0))

                ' ReOrderPoint and InventoryCapacity are integer columns tagged Persistant.
                .Add(New FieldMapping( _
                        "ReOrderPoint", _
                        "REORDERPOINT", _
                        False, _
                        "Int32", _
                        DataType.adInteger, 0, _
                        FieldMapping.FieldTypeEnum.Persistant))

                .Add(New FieldMapping( _
                        "InventoryCapacity", _
                        "INVENTORYCAPACITY", _
                        False, _
                        "Int32", _
                        DataType.adInteger, 0, _
                        FieldMapping.FieldTypeEnum.Persistant))

                .Add(New FieldMapping( _
                        "IsTracked", _
                        "ISTRACKED", _
                        False, _
                        "Boolean", _
                        DataType.adVarChar, 1))

                ' The audit columns are tagged by role. Their date properties map to DTTM columns.
                .Add(New FieldMapping( _
                          "CreateUserId", _
                          "CREATEUSERID", _
                          False, _
                          "String", _
                          DataType.adVarChar, 20, _
                          FieldMapping.FieldTypeEnum.CreateUser))

                .Add(New FieldMapping( _
                        "CreateDate", _
                        "CREATEDTTM", _
                        False, _
                        "Date", _
                        DataType.adDate, 0, _
                        FieldMapping.FieldTypeEnum.CreateDate))

                .Add(New FieldMapping( _
                        "ModifyUserId", _
                        "MODIFYUSERID", _
                        False, _
                        "String", _
                        DataType.adVarChar, 20, _
                        FieldMapping.FieldTypeEnum.ModifyUser))

                .Add(New FieldMapping( _
                        "ModifyDate", _
                        "MODIFYDTTM", _
                        False, _
                        "Date", _
                        DataType.adDate, 0, _
                        FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            ' The collection holds 11 mappings in the order added.
            Return maps
        End Function
    End Class
End Namespace
