' Builds the field map for the WHOLESALER table: name, address, phone, contact details, license
' number, an update code, a system-defined flag and audit columns. The id is the only key and gets
' a generator that calls GetNextValue with the Wholesaler keycode and the current user on insert.
' The map and the generator are created fresh on every call.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class WholesalerMapping
        Inherits MappingBase
        Public Shared Overloads Function GetMappings() As FieldMappings
            Dim fmMap As New FieldMappings
            Const sTablename = "WHOLESALER"
            Dim GeneratorUtility As DRALENIA.BPDS.ValueGenerator
            GeneratorUtility = New DRALENIA.BPDS.ValueGenerator
            With GeneratorUtility
                .By = DRALENIA.BPDS.ValueGenerator.Method.ByFunction
                .Function = "GetNextValue"
                .Parameters.Add("keycode", "Wholesaler")
                .Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
                ' The id entry starts as an empty string and is spelled the same as
                ' OutputPropertyName, here matching the property WholesalerId in case.
                .Parameters.Add("WholesalerId", "")
                .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
                .OutputPropertyName = "WholesalerId"
            End With
            With fmMap
                .TableName = sTablename
                'all table key columns need to be in here - the insert statement building functions all assume a single key field
                .Add(New FieldMapping("WholesalerId", "WHOLESALERID", True, "Int32", DataType.int32, Nothing, GeneratorUtility))
                .Add(New FieldMapping("Name", "NAME", False, "String", DataType.varChar, 50))
                .Add(New FieldMapping("Address1", "ADDRESS1", False, "String", DataType.varChar, 50))
                .Add(New FieldMapping("Address2", "ADDRESS2", False, "String", DataType.varChar, 50))
                .Add(New FieldMapping("City", "CITY", False, "String", DataType.varChar, 30))
                ' Several properties differ from their columns: StateCode maps to STATECD,
                ' UpdateRecordCode to UPDATERECORD and IsSystemDefined to SystemDefined, so any
                ' code that reads rows or builds SQL must go through these pairs.
                .Add(New FieldMapping("StateCode", "STATECD", False, "String", DataType.varChar, 2))
                ' ZipCode allows nine characters and Telephone ten, so values fit only without
                ' separators; for example, a five-plus-four zip is stored as nine digits.
                .Add(New FieldMapping("ZipCode", "ZIPCODE", False, "String", DataType.varChar, 9))
                .Add(New FieldMapping("Telephone", "TELEPHONE", False, "String", DataType.varChar, 10))
                .Add(New FieldMapping("ContactTitle", "CONTACTTITLE", False, "String", DataType.varChar, 20))
                .Add(New FieldMapping("ContactSalutation", "CONTACTSALUTATION", False, "String", DataType.varChar, 5))
                .Add(New FieldMapping("ContactFirstName", "CONTACTFIRSTNAME", False, "String", DataType.varChar, 20))
                .Add(New FieldMapping("ContactLastName", "CONTACTLASTNAME", False, "String", DataType.varChar, 25))
                .Add(New FieldMapping("LicenseNumber", "LICENSENUMBER", False, "String", DataType.varChar, 16))
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.varChar, 1))
                ' A Boolean property is stored in a one-character text column; this map does not
                ' set how true and false become characters.
                .Add(New FieldMapping("IsSystemDefined", "SystemDefined", False, "Boolean", DataType.varChar, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.varChar, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.datetime, Nothing, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.varChar, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.datetime, Nothing, FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            Return fmMap
        End Function
    End Class
End Namespace
