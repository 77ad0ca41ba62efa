' Builds a fresh set of column-to-property mappings for the INVENTORYREPLACEMENT table on each
' call. It configures a MachineId-based value generator for InventoryReplacementId, then adds
' mappings for the inventory and item links, received date, quantity, notes and audit columns. The
' machine id is read when GetMappings runs, and nothing is shared between calls.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Common

Namespace WIC.Inventory.Mapping
    ''' <summary>
    ''' Maps the Inventory Replacement Table to the code and the code back to the table
    ''' </summary>
    Public Class InventoryReplacementMapping
        Inherits MappingBase

        ''' <summary>
        ''' Shared, returning a newly built FieldMappings each call.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings
            Dim maps As New FieldMappings

            ' Uses a database-function generator on insert actions, with the MachineId parameter
            ' pattern seen in the issued and item mappings.
            Dim vGInvReplacementId As New DRALENIA.BPDS.ValueGenerator
            With vGInvReplacementId
                .By = DRALENIA.BPDS.ValueGenerator.Method.GetDatabaseGeneratedKey
                .Function = "GetNextInventoryItemId"
                ' GetMachineId is evaluated at build time, not at insert time.
                .Parameters.Add("MachineId", Utilities.GetMachineId)
                ' The name matches OutputPropertyName and the id mapping's property name,
                ' InventoryReplacementId.
                .Parameters.Add("InventoryReplacementId", "")
                .On = DRALENIA.BPDS.ValueGenerator.Mode.InsertAction
                .OutputPropertyName = "InventoryReplacementId"
            End With

            With maps
                .TableName = "INVENTORYREPLACEMENT"
                ' Unlike the generated id mappings in the other files, this id's third argument is
                ' False, while the value generator is still attached.
                .Add(New FieldMapping( _
                    "InventoryReplacementId", _
                    "INVENTORYREPLACEMENTID", _
                    False, _
                    "Int32", _
                    DataType.adInteger, 0, _
                    vGInvReplacementId))

                .Add(New FieldMapping( _
                       "InventoryId", _
                       "INVENTORYID", _
                       False, _
                       "Int32", _
                       DataType.adInteger, 0, _
                       FieldMapping.FieldTypeEnum.Persistant))

                ' The property name's casing is used as written here.
                .Add(New FieldMapping( _
                    "InventoryitemId", _
                    "INVENTORYITEMID", _
                    False, _
                    "Int32", _
                    DataType.adInteger, 0, _
                    FieldMapping.FieldTypeEnum.Persistant))

                ' ReceivedDate uses the short overload, with no FieldTypeEnum tag.
                .Add(New FieldMapping( _
                       "ReceivedDate", _
                       "RECEIVEDDATE", _
                       False, _
                       "Date", _
                       DataType.adDate, 0))

                .Add(New FieldMapping( _
                        "Quantity", _
                        "QUANTITY", _
                        False, _
                        "Int32", _
                        DataType.adInteger, 0, _
                        FieldMapping.FieldTypeEnum.Persistant))

                ' Notes is a varchar of up to 400 characters, the widest string column in these
                ' mappings.
                .Add(New FieldMapping( _
                        "Notes", _
                        "NOTES", _
                        False, _
                        "String", _
                        DataType.adVarChar, 400))

                ' The audit columns are tagged by role rather than Persistant.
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
            ' The collection holds 10 mappings in the order added.
            Return maps
        End Function
    End Class
End Namespace
