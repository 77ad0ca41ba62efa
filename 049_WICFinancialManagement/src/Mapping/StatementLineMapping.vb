' Maps statement lines to STATEMENTLINE, keyed by the three columns STMTID, STMTPAGENBR and
' STMTROWID, each marked PrimaryKeyAutoOnly. The only data column is a 100-character row
' description; the rest are the create and modify audit columns tagged by their field types.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class StatementLineMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    ''' <summary>
    ''' Gets the mappings.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim mMappings As New FieldMappings
        With mMappings
            .TableName = "STATEMENTLINE"

            ' STMTID is the same column that the STATEMENT mapping keys with PrimaryKeyAuto; here
            ' it uses PrimaryKeyAutoOnly, as do the page and row numbers.
            .Add(New FieldMapping("StatementId", "STMTID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.PrimaryKeyAutoOnly))
            .Add(New FieldMapping("StatementPageNumber", "STMTPAGENBR", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.PrimaryKeyAutoOnly))
            .Add(New FieldMapping("StatementRowId", "STMTROWID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.PrimaryKeyAutoOnly))
            .Add(New FieldMapping("StatementRowDescription", "STMTROWDESC", False, "String", DataType.String, 100))
            .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With
        Return mMappings
    End Function
End Class
End Namespace
