' Maps contact details to the Contact table: names, phone and fax numbers, e-mail addresses, store
' counts and birth date. GetMappings builds a ValueGenerator for ContactID, then adds one
' FieldMapping per column and puts the generator on the ID entry. It returns a fresh object on
' each call.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports System.Threading
Imports DRALENIA.BPDS

Namespace WIC.Common.Mapping

    Public Class ContactMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim fmMappings As New FieldMappings

            ' The generator runs in Insert mode only; it calls GetNextValue with keycode Contact
            ' and writes its value into ContactID.
            Dim keyGen As New ValueGenerator
            keyGen.By = ValueGenerator.Method.KeyGenerator
            keyGen.Function = "GetNextValue"
            keyGen.Parameters.Add("keycode", "Contact")
            ' The user name is captured when GetMappings runs, so it reflects
            ' Thread.CurrentPrincipal at that moment rather than at insert time.
            keyGen.Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
            keyGen.Parameters.Add("ContactID", "")
            keyGen.On = ValueGenerator.Mode.Insert
            keyGen.OutputPropertyName = "ContactID"

            With fmMappings
                .TableName = "Contact"
                ' ContactID is the only entry passed True as the third argument, and it is the
                ' only one with a generator.
                .Add(New FieldMapping("ContactID", "ContactID", True, "Int32", DataType.Int32, , , keyGen))
                .Add(New FieldMapping("Salutation", "Salutation", , "String", DataType.String, 5))
                .Add(New FieldMapping("FirstName", "FirstName", , "String", DataType.String, 20))
                .Add(New FieldMapping("MiddleInitial", "MiddleInitial", , "String", DataType.String, 1))
                .Add(New FieldMapping("LastName", "LastName", , "String", DataType.String, 25))
                .Add(New FieldMapping("Suffix", "Suffix", , "String", DataType.String, 5))
                ' Telephone, CellNumber and FaxNumber allow ten characters and Extension eight. A
                ' number written as 555-123-4567 is twelve characters, so only the bare digits
                ' fit.
                .Add(New FieldMapping("Telephone", "Telephone", , "String", DataType.String, 10))
                .Add(New FieldMapping("Extension", "Extension", , "String", DataType.String, 8))
                .Add(New FieldMapping("CellNumber", "CellNumber", , "String", DataType.String, 10))
                .Add(New FieldMapping("FaxNumber", "FaxNumber", , "String", DataType.String, 10))
                ' SSN is limited to nine characters, the digit count without separators.
                .Add(New FieldMapping("SSN", "SSN", , "String", DataType.String, 9))
                .Add(New FieldMapping("EmailAddress1", "EmailAddress1", , "String", DataType.String, 100))
                .Add(New FieldMapping("EmailAddress2", "EmailAddress2", , "String", DataType.String, 100))
                ' WICStores and NonWICStores are integer columns mapped with no length.
                .Add(New FieldMapping("WICStores", "WICStores", , "Int32", DataType.Int32))
                .Add(New FieldMapping("NonWICStores", "NonWICStores", , "Int32", DataType.Int32))
                .Add(New FieldMapping("DateOfBirth", "DateOfBirth", , "Date", DataType.Date))
                ' The four audit columns carry FieldTypeEnum markers. Their date columns use the
                ' names CreateDtTm and ModifyDtTm, which differ from the CreateDate and ModifyDate
                ' property names.
                .Add(New FieldMapping("CreateUserID", "CreateUserID", , "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CreateDtTm", , "Date", DataType.Date, , FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserID", "ModifyUserID", , "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "ModifyDtTm", , "Date", DataType.Date, , FieldMapping.FieldTypeEnum.ModifyDate))

            End With

            Return fmMappings
        End Function

    End Class

End Namespace
