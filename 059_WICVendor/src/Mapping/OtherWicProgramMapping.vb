' Maps other-WIC-program rows onto OTHERWICPROGRAM: an id, name, address, contact details, a sort
' value, an active flag and four audit columns. GetMappings first builds a ValueGenerator that
' calls the GetNextValue stored procedure with a key code, the current user name and an empty id
' parameter. It then passes that generator as the last argument of the id entry, which links the
' generator to that column. A new FieldMappings and a new generator are created on every call.
Imports DRALENIA.BPDS.ValueGenerator
Namespace Mapping
    Public Class OtherWicProgramMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

            ' The generator is created per call, so nothing configured here is shared between
            ' callers of GetMappings.
            Dim counterGenerator As New DRALENIA.BPDS.ValueGenerator
            With counterGenerator
                .By = DRALENIA.BPDS.ValueGenerator.Method.Procedure
                .Function = "GetNextValue"
                .Parameters.Add("keycode", "OtherWicProgram") '< The name of the field in the system sequencer table
                ' Identity.Name is read when GetMappings runs, so the user passed to the procedure
                ' is whoever owns the calling thread at that moment.
                .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
                ' This parameter is added with an empty value, and its name matches
                ' OutputPropertyName below.
                .Parameters.Add("OtherWicProgramId", "")

                .On = DRALENIA.BPDS.ValueGenerator.Mode.OnInsertOnly
                .OutputPropertyName = "OtherWicProgramId"
            End With


            With mappings
                .TableName = "OTHERWICPROGRAM"
                ' OtherProgramId is the only entry with the Boolean argument set to True and the
                ' only one given the generator; OtherWicProgramsServedListItemMapping maps the
                ' same property and column.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OtherProgramId", "OTHERWICPROGRAMID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, , counterGenerator))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Name", "NAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 60))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Address1", "ADDRESS1", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Address2", "ADDRESS2", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("City", "CITY", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 30))
                ' Lengths follow the columns: a 2-character state code, a 9-character zip code and
                ' 10-character telephone numbers.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateCode", "STATECD", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 2))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ZipCode", "ZIPCODE", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 9))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Telephone1", "TELEPHONE1", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 10))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Telephone2", "TELEPHONE2", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 10))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EmailAddress", "EMAILADDRESS", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 100))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ContactName", "CONTACTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
                ' SortValue carries PrimaryKeyOnly even though its Boolean argument is False.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SortValue", "SORTVALUE", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.PrimaryKeyOnly))
                ' IsActive is declared with the type name Boolean, but its DataType is a
                ' one-character String.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsActive", "ACTIVE", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                ' The four audit entries use the CreateUser, CreateDate, ModifiedUser and
                ' ModifiedDate markers, and both user columns allow 20 characters.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Datetime, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifiedUser))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Datetime, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifiedDate))
            End With
            Return mappings

        End Function
    End Class

End Namespace
