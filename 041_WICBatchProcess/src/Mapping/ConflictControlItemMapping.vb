' Builds a new FieldMappings for the ConflictControl table on each call, with one mapping per
' column.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
''' <summary>
''' Each row pairs two process ids, each up to 256 characters, the same width as ProcessId in the
''' other mappings.
''' </summary>
Public Class ConflictControlItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase


    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As DRALENIA.BPDS.DataAccess.FieldMappings = New DRALENIA.BPDS.DataAccess.FieldMappings()

        With mappings
            .TableName = "ConflictControl"
            ' Both process id columns pass True in the third argument, like the leading entries in
            ' the BankExceptions mapping, while the audit columns below pass False.
            .Add(New FieldMapping("ProcessId1", "ProcessId1", True, "String", DataType.String, 256))
            .Add(New FieldMapping("ProcessId2", "ProcessId2", True, "String", DataType.String, 256))

            ' These four audit columns match those in BankReconciliationItemMapping, with user ids
            ' up to 20 characters and FieldTypeEnum marking which hold the creating or updating
            ' user and time.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Create))
            .Add(New FieldMapping("CreateDTTM", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Update))
            .Add(New FieldMapping("ModifyDTTM", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.UpdateDate))
        End With
        Return mappings

    End Function


End Class
End Namespace
