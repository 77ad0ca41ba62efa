' Maps a running process's ID and execution time to the CurrentlyExecuting table, together with
' four creation and modification columns. GetMappings builds a new FieldMappings on each call.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class CurrentlyExecutingMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase


    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As DRALENIA.BPDS.DataAccess.FieldMappings = New DRALENIA.BPDS.DataAccess.FieldMappings()

        With mappings
            .TableName = "CurrentlyExecuting"
            ' ProcessId is the only entry passing True.
            .Add(New FieldMapping("ProcessId", "ProcessId", True, "String", DataType.String, 256))
            .Add(New FieldMapping("ExecutionDateTime", "EXECDTTM", False, "DateTime", DataType.DateTime, 0))

            ' The four audit entries carry the Create, CreateDate, Update and UpdateDate field
            ' types; their date entries name the property type Date, while EXECDTTM names
            ' DateTime.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Create))
            .Add(New FieldMapping("CreateDTTM", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Update))
            .Add(New FieldMapping("ModifyDTTM", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.UpdateDate))

        End With
        Return mappings

    End Function


End Class
End Namespace
