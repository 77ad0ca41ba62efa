' Maps the VACCINE table with VaccineId, a 24-character string, as the only column flagged True in
' the third argument, plus a series id, a description and the four create and modify columns. No
' value generator is attached here.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class VaccineMapping : Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings
        With mappings
            .TableName = "VACCINE"
            .Add(New FieldMapping("VaccineId", "VACCINEID", True, "String", DataType.String, 24))
            .Add(New FieldMapping("SeriesId", "SERIESID", False, "String", DataType.String, 10))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 50))
            ' The Created, CreatedOn, Modified and ModifiedOn tags mark the four audit columns,
            ' matching the other table mappings.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Created))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreatedOn))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modified))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifiedOn))
        End With
        Return mappings
    End Function
End Class
End Namespace
