' Maps signature records to the INVENTORYISSUEDESIGN table, with the identifier filled by a value
' generator. The generator uses method SPROC, function GetNextInventoryIssuedId, the machine id
' from WIC.Common.Utilities.GetMachineId and mode Insert. It is built first and passed to the
' identifier mapping, the only entry with True as its third argument. The signature time,
' signature text and audit fields follow.
Option Strict On
Option Explicit On

Imports WIC.Inventory.Business

Namespace WIC.Inventory.Mapping
Public Class InventoryIssuedEsignMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        ' Like CustomerMapping's generator, this one takes a machine id rather than the keycode
        ' and user name used by the GetNextValue generators.
        Dim vgInventoryIssuedId As New DRALENIA.BPDS.ValueGenerator

        With vgInventoryIssuedId
            .By = DRALENIA.BPDS.ValueGenerator.Method.SPROC
            .Function = "GetNextInventoryIssuedId"
            .Parameters.Add("MachineId", WIC.Common.Utilities.GetMachineId)
            .Parameters.Add("INVENTORYISSUEDESIGNID", "")
            .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            .OutputPropertyName = "INVENTORYISSUEDESIGNID"
        End With

        With fieldMappings
            .TableName = "INVENTORYISSUEDESIGN"
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InventoryIssuedESignId", "INVENTORYISSUEDESIGNID", True, "Integer", DRALENIA.BPDS.DataAccess.DataType.Int, 0, vgInventoryIssuedId))
            ' SignedDateTime is an untagged Date field, separate from CreateDate, which is the
            ' SystemFieldOnly audit date.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SignedDateTime", "SIGNEDDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))
            ' CSignature passes Integer.MaxValue, 2147483647, as its length, the largest value the
            ' argument can hold, instead of a fixed width like the 20 used for user ids.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CSignature", "CSIGNATURE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, Integer.MaxValue))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Creator))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.SystemFieldOnly))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UserFieldOnly))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
        End With
        Return fieldMappings
    End Function
End Class
End Namespace
