' Builds the field map for the MANUFACTURER table: a ValueGenerator that calls the GetNextValue
' function on insert and writes the result to ManufacturerId, then the name, address and contact
' columns with their sizes, then four audit columns tagged for insert and modify user and date.
' GetMappings builds everything anew on each call, so the generator's parameters reflect the
' calling thread at that moment.
Imports DRALENIA.BPDS.DataAccess
Namespace WIC.Inventory.Mapping
Public Class ManufacturerMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings


        Dim mapping As New FieldMappings
        With mapping
            .TableName = "MANUFACTURER"

            'Create ValueGenerator and populate it properly 
            Dim ManufacturerIdMapping As New DRALENIA.BPDS.ValueGenerator
            With ManufacturerIdMapping

                'Set By to use the correct generation method (2=Sequence)
                .By = DRALENIA.BPDS.ValueGenerator.Method.Function

                'Set SequenceName to the name of the Sequence
                .Function = "GetNextValue"

                'Add Parameters to be passed into the Sequence 
                .Parameters.Add("keycode", "Manufacturer")
                ' The principal's name is read when GetMappings runs, so a map built on one thread
                ' carries that thread's user name into GetNextValue.
                .Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
                ' This parameter is passed empty, under the same name as OutputPropertyName below.
                .Parameters.Add("ManufacturerId", "")

                'Set On to generate alues On Insert
                .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert

                'Set OutputPropertyName to the Control Property which gets the incoming value. 
                'Leave out if the pk and the field Name are the same !
                '-------------------------------------------------------------------
                .OutputPropertyName = "ManufacturerId"
            End With

            ' This is the only entry with True as the key flag, and it carries the generator
            ' instead of a FieldTypeEnum tag.
            .Add(New FieldMapping("ManufacturerId", "MANUFACTURERID", True, "Int32", DataType.i_, 0, ManufacturerIdMapping))
            .Add(New FieldMapping("Name", "NAME", False, "String", DataType.s, 30))
            .Add(New FieldMapping("MailingAddress1", "MAILINGADDRESS1", False, "String", DataType.s, 50))
            .Add(New FieldMapping("MailingAddress2", "MAILINGADDRESS2", False, "String", DataType.s, 50))
            .Add(New FieldMapping("MailingCity", "MAILINGCITY", False, "String", DataType.s, 30))
            ' Property names do not always follow the column: MailingState maps to MAILINGSTATECD,
            ' while the shipping property is ShippingStateCode.
            .Add(New FieldMapping("MailingState", "MAILINGSTATECD", False, "String", DataType.s, 2))
            ' Size 9 fits a digits-only ZIP+4 such as 123456789, but the hyphenated 12345-6789 is
            ' 10 characters.
            .Add(New FieldMapping("MailingZipCode", "MAILINGZIPCODE", False, "String", DataType.s, 9))
            .Add(New FieldMapping("ShippingAddress1", "SHIPPINGADDRESS1", False, "String", DataType.s, 50))
            .Add(New FieldMapping("ShippingAddress2", "SHIPPINGADDRESS2", False, "String", DataType.s, 50))
            .Add(New FieldMapping("ShippingCity", "SHIPPINGCITY", False, "String", DataType.s, 30))
            .Add(New FieldMapping("ShippingStateCode", "SHIPPINGSTATECD", False, "String", DataType.s, 2))
            .Add(New FieldMapping("ShippingZipCode", "SHIPPINGZIPCODE", False, "String", DataType.s, 9))
            .Add(New FieldMapping("FaxNumber", "FAXNBR", False, "String", DataType.s, 10))
            .Add(New FieldMapping("ContactName", "CONTACTNAME", False, "String", DataType.s, 50))

            ' Audit columns take their role from the enum tag, and the properties CreateDate and
            ' ModifyDate map to the DTTM columns.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.s, 20, FieldMapping.FieldTypeEnum.InsertUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.dt, 0, FieldMapping.FieldTypeEnum.InsertDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.s, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.dt, 0, FieldMapping.FieldTypeEnum.ModifyDate))

        End With

        Return mapping
    End Function
End Class
End Namespace
