' Maps the external vendor entity to the EXTERNALVENDOR table, with an identifier produced by a
' value generator. GetMappings sets the generator to method SPROC, function GetNextValue, keycode
' ExternalVendor and mode Insert. It hands the generator to the ExternalVendorId mapping, the only
' entry with True as its third argument. Name, address, telephone and contact fields follow as
' plain text. The four audit fields carry the same Creator, SystemFieldOnly, UserFieldOnly and
' None tags as the other table mappings here.
Option Strict On
Option Explicit On

Imports WIC.Inventory.Business
Imports System.Threading

Namespace WIC.Inventory.Mapping
Public Class ExternalVendorMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        ' The generator and its parameter list are created inside GetMappings, so each call gets
        ' its own instance.
        Dim vgExternalVendorId As New DRALENIA.BPDS.ValueGenerator

        With vgExternalVendorId
            .By = DRALENIA.BPDS.ValueGenerator.Method.SPROC
            .Function = "GetNextValue"
            ' InventoryConsignedTransMapping calls the same GetNextValue function with keycode
            ' InventoryConsignedTrans, so the keycode is the parameter that tells the two uses
            ' apart.
            .Parameters.Add("keycode", "ExternalVendor")
            ' Identity.Name is read when this line runs. The parameter therefore holds the user of
            ' the thread that called GetMappings, and a FieldMappings kept and reused later still
            ' carries that name.
            .Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
            .Parameters.Add("ExternalVendorId", "")
            .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            .OutputPropertyName = "ExternalVendorId"
        End With

        With fieldMappings
            '#### Insert/Update custom field mappings and overrides below this line  ###
            .TableName = "EXTERNALVENDOR"
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ExternalVendorId", "EXTERNALVENDORID", True, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0, vgExternalVendorId ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Name", "NAME", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 120 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Type", "TYPE", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 2 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MailingAddress1", "MAILINGADDRESS1", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 50 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MailingAddress2", "MAILINGADDRESS2", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 50 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MailingCity", "MAILINGCITY", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 30 ) )
            ' MailingStateCode reads MAILINGSTATECD, a column name that is not a plain upper-case
            ' copy of the property.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MailingStateCode", "MAILINGSTATECD", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 2 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MailingZipCode", "MAILINGZIPCODE", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 9 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Telephone", "TELEPHONE", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 10 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ContactName", "CONTACTNAME", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 50 ) )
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
