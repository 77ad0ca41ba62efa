' Builds a new STATEUSECAPTION field mapping set on every call, pairing each property with a
' column, a type pair and a length, and giving the key column a value generator. Nothing is
' cached, so each call reads the calling thread's user name afresh.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class StateUseCaptionMapping : Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings

        ' In Add mode the generator is set to run the SQL routine GetNextValue with key code
        ' StateUseCaption and copy its output into the CaptionId property.
        Dim captionidValueGen As New ValueGenerator
        With captionidValueGen
            .By = ValueGenerator.Method.Sql
            .Function = "GetNextValue"
            .Parameters.Add("keycode", "StateUseCaption")
            .Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
            .Parameters.Add("CaptionId", "")
            .On = ValueGenerator.Mode.Add
            .OutputPropertyName = "CaptionId"
        End With
        With mappings
            .TableName = "STATEUSECAPTION"
            ' Only CaptionId has True in the third argument, and only it carries the generator.
            .Add(New FieldMapping("CaptionId", "CAPTIONID", True, "Int32", DataType.Int32, 0, captionidValueGen))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 50))
            .Add(New FieldMapping("Ordinalposition", "ORDINALPOSITION", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.NotAudited))
            ' IsInUse is a Boolean property over a one-character String column, so both sides of
            ' that pairing must change together.
            .Add(New FieldMapping("IsInUse", "INUSE", False, "Boolean", DataType.String, 1))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Created))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreatedOn))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modified))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifiedOn))
            .Add(New FieldMapping("Required", "REQUIRED", False, "String", DataType.String, 3))
            .Add(New FieldMapping("DateReset", "DATERESET", False, "Date", DataType.DateTime))
        End With
        Return mappings
    End Function
End Class
End Namespace
