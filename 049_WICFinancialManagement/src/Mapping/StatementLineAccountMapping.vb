' Maps statement line account records to STATEMENTLINEACCOUNT, where five integer columns are all
' flagged as key with PrimaryKeyAutoOnly, so a row is identified by statement, page, row,
' financial account code and natural account code together. The first three key columns repeat the
' key of the STATEMENTLINE mapping. The four audit columns use the same field types as the other
' mappings; only the order in which they are added differs.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class StatementLineAccountMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    ''' <summary>
    ''' Gets the mappings.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim mMappings As New FieldMappings
        With mMappings
            .TableName = "STATEMENTLINEACCOUNT"
            .Add(New FieldMapping("StatementId", "STMTID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.PrimaryKeyAutoOnly))
            .Add(New FieldMapping("StatementPageNumber", "STMTPAGENBR", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.PrimaryKeyAutoOnly))
            .Add(New FieldMapping("StatementRowId", "STMTROWID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.PrimaryKeyAutoOnly))
            .Add(New FieldMapping("FinancialAccountCode", "FINACCTCD", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.PrimaryKeyAutoOnly))
            .Add(New FieldMapping("NaturalAccountCode", "NATURALACCTCD", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.PrimaryKeyAutoOnly))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
        End With
        Return mMappings
    End Function
End Class
End Namespace
