' Maps statements to the STATEMENT table: an integer key, a 50-character description, a template
' name of up to 1000 characters, and the four audit columns.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class StatementMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    ''' <summary>
    ''' Gets the mappings.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim mMappings As New FieldMappings
        With mMappings
            .TableName = "STATEMENT"
            ' Only this mapping in the statement group uses PrimaryKeyAuto for STMTID; the line
            ' and line account mappings reuse the column inside their composite keys with
            ' PrimaryKeyAutoOnly.
            .Add(New FieldMapping("StatementId", "STMTID", True, "Int32", DataType.Int32, _
            0, FieldMapping.FieldTypeEnum.PrimaryKeyAuto))
            .Add(New FieldMapping("StatementDescription", "STMTDESC", False, "String", DataType.String, 50))
            .Add(New FieldMapping("StatementTemplateName", "STMTTEMPLATENAME", False, "String", DataType.String, 1000))
            .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With
        Return mMappings

    End Function
End Class
End Namespace
