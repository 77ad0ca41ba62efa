' Builds the field mapping set that ties rebate supplier properties to REBATESUPPLIER columns,
' with a value generator attached to the SupplierId key. GetMappings creates a fresh FieldMappings
' on every call, so the generator's ModifyUserId parameter captures the thread principal's name at
' that moment. The returned set is meant to be assigned to a business object's FieldMappings, as
' the business objects below do with their own mapping classes.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class RebateSupplierMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    ''' <summary>
    ''' Gets the mappings.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim mMappings As New FieldMappings

        ' The generator is set to call GetNextValue through the ManagedDB2 method, passing the key
        ' code REBATESUPPLIER, and to place its result in SUPPLIERID.
        Dim vgKeyGen As New DRALENIA.BPDS.ValueGenerator
        vgKeyGen.By = DRALENIA.BPDS.ValueGenerator.Method.ManagedDB2
        vgKeyGen.Function = "GetNextValue"
        vgKeyGen.Parameters.Add("Keycode", "REBATESUPPLIER")
        ' The name is read when GetMappings runs, not when a record is saved, so a mapping set
        ' kept and reused later still carries the earlier caller's name.
        vgKeyGen.Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
        vgKeyGen.Parameters.Add("SUPPLIERID", "")

        vgKeyGen.On = DRALENIA.BPDS.ValueGenerator.Mode.AutoIncrement
        vgKeyGen.OutputPropertyName = "SUPPLIERID"

        With mMappings
            .TableName = "REBATESUPPLIER"

            ' Only this key column carries the generator; the third argument is True here and
            ' False on every other column of this table.
            .Add(New FieldMapping("SupplierId", "SUPPLIERID", True, "Int32", _
                    DataType.Int32, 0, vgKeyGen))
            .Add(New FieldMapping("SupplierName", "SUPPLIERNAME", False, "String", DataType.String, 50))
            .Add(New FieldMapping("Address1", "ADDRESS1", False, "String", DataType.String, 50))
            .Add(New FieldMapping("Address2", "ADDRESS2", False, "String", DataType.String, 50))
            .Add(New FieldMapping("City", "CITY", False, "String", DataType.String, 30))
            .Add(New FieldMapping("StateCode", "STATECD", False, "String", DataType.String, 2))
            .Add(New FieldMapping("ZipCode", "ZIPCODE", False, "String", DataType.String, 9))
            .Add(New FieldMapping("ContactSalutation", "CONTACTSALUTATION", False, "String", DataType.String, 5))
            .Add(New FieldMapping("ContactFirstName", "CONTACTFIRSTNAME", False, "String", DataType.String, 20))
            .Add(New FieldMapping("ContactLastName", "CONTACTLASTNAME", False, "String", DataType.String, 25))
            .Add(New FieldMapping("EmailAddress", "EMAILADDRESS", False, "String", DataType.String, 25))
            .Add(New FieldMapping("Telephone", "TELEPHONE", False, "String", DataType.String, 20))
            .Add(New FieldMapping("FaxNumber", "FAXNBR", False, "String", DataType.String, 10))
            .Add(New FieldMapping("FederalTaxId", "FEDERALTAXID", False, "String", DataType.String, 9))
            .Add(New FieldMapping("StatusCode", "STATUSCD", False, "String", DataType.String, 2))
            .Add(New FieldMapping("Remarks", "REMARKS", False, "String", DataType.String, 1000))
            .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With
        Return mMappings
    End Function
End Class
End Namespace
