' Builds a fresh set of column-to-property mappings for the INVENTORYLOCATION table on each call.
' It configures a GetNextValue generator for InventoryLocationId with the keycode
' InventoryLocation and the current principal's name. It then adds mappings for the location id,
' name, clinic flag and audit columns. The principal name is captured when GetMappings runs.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Common

Namespace WIC.Inventory.Mapping
    ''' <summary>
    ''' Maps the Inventory Location table to code and back to database
    ''' </summary>
    Public Class InventoryLocationMapping
        Inherits MappingBase

        ''' <summary>
        ''' Shared. Each call returns a new FieldMappings with no state carried between calls.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings
            Dim maps As New FieldMappings

            Dim vgInventoryLocationId As New DRALENIA.BPDS.ValueGenerator
            With vgInventoryLocationId
                .By = DRALENIA.BPDS.ValueGenerator.Method.GetDatabaseGeneratedKey
                .Function = "GetNextValue"
                ' GetNextValue is also configured by the machine and inventory mappings. This
                ' keycode string is what sets this generator's parameters apart from theirs.
                .Parameters.Add("keycode", "InventoryLocation")
                ' Read from Thread.CurrentPrincipal on the calling thread at build time, not at
                ' insert time.
                .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
                ' Matches OutputPropertyName and the id mapping's property name. Keep the three in
                ' step.
                .Parameters.Add("InventoryLocationId", "")
                .On = DRALENIA.BPDS.ValueGenerator.Mode.InsertAction
                .OutputPropertyName = "InventoryLocationId"
            End With

            With maps
                .TableName = "INVENTORYLOCATION"

                ' Only the id mapping has True as its third argument and the value generator.
                .Add(New FieldMapping( _
                    "InventoryLocationId", _
                    "INVENTORYLOCATIONID", _
                    True, _
                    "Int32", _
                    DataType.adInteger, 0, _
                    vgInventoryLocationId))
                ' The same LOCATIONID column name and LocationId property appear in the
                ' V_INVENTORYLOCATION_CLINIC view mapping.
                .Add(New FieldMapping( _
                        "LocationId", _
                        "LOCATIONID", _
                        False, _
                        "Int32", _
                        DataType.adInteger, 0, _
                        FieldMapping.FieldTypeEnum.Persistant))
                ' Name is a varchar of up to 80 characters with no FieldTypeEnum tag. Here its
                ' third argument is False, unlike the Name mapping in
                ' InventoryLocationMachineMapping.
                .Add(New FieldMapping( _
                     "Name", _
                     "NAME", _
                     False, _
                     "String", _
                     DataType.adVarChar, 80 _
                     ))
                ' A Boolean property stored in a one-character varchar column. Converting between
                ' the two is left to the data-access layer.
                .Add(New FieldMapping( _
                       "LocationIsClinic", _
                       "LOCATIONISCLINIC", _
                       False, _
                       "Boolean", _
                       DataType.adVarChar, 1 _
                       ))
                ' The audit columns take role tags rather than Persistant.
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
            ' The collection holds 9 mappings in the order added.
            Return maps
        End Function
    End Class
End Namespace
