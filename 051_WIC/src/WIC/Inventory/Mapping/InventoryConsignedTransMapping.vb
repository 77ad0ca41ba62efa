' Maps consignment transactions to the INVENTORYCONSIGNEDTRANS table. GetMappings sets up a value
' generator with method SPROC, function GetNextValue, keycode InventoryConsignedTrans and mode
' Insert. It attaches the generator to InventoryConsignedTransId, the only entry with True as its
' third argument. Each row also carries InventoryId, InventoryLocationId, a consigned date, a
' quantity and the audit fields.
Option Strict On
Option Explicit On

Imports WIC.Inventory.Business
Imports System.Threading

Namespace WIC.Inventory.Mapping
Public Class InventoryConsignedTransMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        Dim vgInventoryConsignedTransId As New DRALENIA.BPDS.ValueGenerator

        With vgInventoryConsignedTransId
            .By = DRALENIA.BPDS.ValueGenerator.Method.SPROC
            .Function = "GetNextValue"
            .Parameters.Add("keycode", "InventoryConsignedTrans")
            ' The current thread's user name is captured into the parameter list when GetMappings
            ' runs, not looked up again afterwards.
            .Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
            .Parameters.Add("InventoryConsignedtransId", "")
            .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            .OutputPropertyName = "InventoryConsignedtransId"
        End With

        With fieldMappings
            '#### Insert/Update custom field mappings and overrides below this line  ###
            .TableName = "INVENTORYCONSIGNEDTRANS"
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InventoryConsignedTransId", "INVENTORYCONSIGNEDTRANSID", True, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0, vgInventoryConsignedTransId ) )
            ' The InventoryId and InventoryLocationId pair that InventoryConsignedMapping flags
            ' True appears here with False, still tagged Static.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InventoryId", "INVENTORYID", False, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Static) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InventoryLocationId", "INVENTORYLOCATIONID", False, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Static) )
            ' ConsignedDate reads CONSIGNEDDTTM and has no field type, so it is not one of the
            ' tagged audit dates below.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ConsignedDate", "CONSIGNEDDTTM", False, "Date",  DRALENIA.BPDS.DataAccess.DataType.Date , 0 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Quantity", "QUANTITY", False, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 20 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Creator) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date",  DRALENIA.BPDS.DataAccess.DataType.Date , 0 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.SystemFieldOnly) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 20 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UserFieldOnly) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date",  DRALENIA.BPDS.DataAccess.DataType.Date , 0 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None) )

            '#### Custom field mapping insertion stop ###
        End With
        Return fieldMappings
    End Function
End Class
End Namespace
