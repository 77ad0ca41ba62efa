' Builds a fresh set of column-to-property mappings for the INVENTORYITEM table on each call. It
' first configures a value generator for InventoryItemId, then adds a FieldMapping per column:
' links to inventory and location, serial number, status fields, audit columns and the loaned
' location. Nothing is shared between calls. The machine id given to the generator is read each
' time GetMappings runs.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Common

Namespace WIC.Inventory.Mapping
    ''' <summary>
    ''' Maps the INVENTORYITEM table to code and back to database
    ''' </summary>
    Public Class InventoryItemMapping
        Inherits MappingBase
        ''' <summary>
        ''' Shared, returning a newly built FieldMappings every call, so callers may modify the
        ''' result freely.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings
            Dim maps As New FieldMappings

            ' Runs the named database function during insert actions and writes the result to the
            ' InventoryItemId property named below.
            Dim vGInvItemId As New DRALENIA.BPDS.ValueGenerator
            With vGInvItemId
                .By = DRALENIA.BPDS.ValueGenerator.Method.GetDatabaseGeneratedKey
                .Function = "GetNextInventoryItemId"
                ' GetMachineId is evaluated at build time. A cached FieldMappings would carry the
                ' machine id read then.
                .Parameters.Add("MachineId", Utilities.GetMachineId)
                ' Same string as OutputPropertyName and the id mapping's property name. Rename all
                ' three together.
                .Parameters.Add("InventoryItemId", "")
                .On = DRALENIA.BPDS.ValueGenerator.Mode.InsertAction
                .OutputPropertyName = "InventoryItemId"
            End With

            With maps
                .TableName = "INVENTORYITEM"

                ' Only this mapping has True as its third argument and a value generator attached.
                .Add(New FieldMapping( _
                        "InventoryItemId", _
                        "INVENTORYITEMID", _
                        True, "Int32", _
                        DataType.adInteger, 0, _
                        vGInvItemId))

                .Add(New FieldMapping( _
                        "InventoryId", _
                        "INVENTORYID", _
                        False, "Int32", _
                        DataType.adInteger, 0, _
                        FieldMapping.FieldTypeEnum.Persistant))

                ' A short-overload mapping with no FieldTypeEnum tag. SERIALNBR holds up to 20
                ' characters.
                .Add(New FieldMapping( _
                       "SerialNumber", _
                       "SERIALNBR", _
                       False, "String", _
                       DataType.adVarChar, 20))

                .Add(New FieldMapping( _
                        "InventoryLocationId", _
                        "INVENTORYLOCATIONID", _
                        False, "Int32", _
                        DataType.adInteger, 0, _
                        FieldMapping.FieldTypeEnum.Persistant))

                ' STATUS is a varchar of up to 2 characters here. The history table maps its
                ' STATUS as char of 1.
                .Add(New FieldMapping( _
                       "Status", _
                       "STATUS", _
                       False, "String", _
                       DataType.adVarChar, 2))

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

                ' Audit columns are tagged by role rather than Persistant. Date properties map to
                ' DTTM columns.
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

                ' LoanedLocation is appended after the audit columns rather than grouped with the
                ' other data columns. It is a varchar of up to 80 characters.
                .Add(New FieldMapping( _
                     "LoanedLocation", _
                     "LOANEDLOCATION", _
                     False, "String", _
                     DataType.adVarChar, 80))
            End With
            ' The collection holds 12 mappings in the order added.
            Return maps
        End Function
    End Class
End Namespace
