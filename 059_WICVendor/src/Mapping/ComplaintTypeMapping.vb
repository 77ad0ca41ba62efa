' Maps the COMPLAINTTYPE table and attaches an id generator that takes ComplaintTypeId from the
' GetNextValue stored procedure. The generator is configured first and then handed to the
' ComplaintTypeId FieldMapping, so it must be complete before that Add.
Namespace Mapping
    Public Class ComplaintTypeMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            ' The generator is built anew on each call. Its ModifyUserId parameter therefore holds
            ' the Thread.CurrentPrincipal name at the moment GetMappings runs, and a cached result
            ' would keep that one user's name.
            Dim id_Generator As New DRALENIA.BPDS.ValueGenerator
            With id_Generator
                .By = DRALENIA.BPDS.ValueGenerator.Method.StoredProcedure
                .Function = "GetNextValue"
                .Parameters.Add("ComplaintType", "ComplaintType")
                .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
                ' The empty ComplaintTypeId parameter shares its name with OutputPropertyName, and
                ' On is set to Mode.Insert, the same setup the other generators in this folder
                ' use.
                .Parameters.Add("ComplaintTypeId", "")
                .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
                .OutputPropertyName = "ComplaintTypeId"
            End With
            With mappings
                .TableName = "COMPLAINTTYPE"
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ComplaintTypeId", "COMPLAINTTYPEID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt, 0, id_Generator))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Description", "DESCRIPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 60))
                ' Sortvalue is an integer tagged Primary although its third argument is False.
                ' Description above allows 60 characters.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Sortvalue", "SORTVALUE", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Primary))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DoNotCompare))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modify))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
            End With
            Return mappings
        End Function
    End Class
End Namespace
