' Builds a new STATEUSECODE field mapping set on each call, with a generator on the ValueId key
' and tags on the create and modify columns. CaptionId is a plain Int32 column here, not
' generated, and is tagged NotAudited.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class StateUseCodeMapping : Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings

        Dim valueidValueGen As New ValueGenerator
        With valueidValueGen
            .By = ValueGenerator.Method.Sql
            .Function = "GetNextValue"
            .Parameters.Add("keycode", "StateUseCode")
            ' The user name is read once per GetMappings call from the calling thread's principal
            ' and stored as a fixed parameter value.
            .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            .Parameters.Add("ValueId", "")
            ' The generator is set for Mode.Add and writes its output to ValueId, the property of
            ' the key column mapped below.
            .On = ValueGenerator.Mode.Add
            .OutputPropertyName = "ValueId"
        End With
        With mappings
            .TableName = "STATEUSECODE"
            .Add(New FieldMapping("ValueId", "VALUEID", True, "Int32", DataType.Int32, 0, valueidValueGen))
            .Add(New FieldMapping("CaptionId", "CAPTIONID", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.NotAudited))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 50))
            .Add(New FieldMapping("IsInUse", "INUSE", False, "Boolean", DataType.String, 1))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Created))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreatedOn))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modified))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifiedOn))
            ' Unlike the other columns here, SortValue keeps a mixed-case column name, which must
            ' be given exactly as written.
            .Add(New FieldMapping("SortValue", "SortValue", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.NotAudited))

        End With
        Return mappings
    End Function
End Class
End Namespace
