' Maps the LOCALUSECODE table, whose rows get a ValueId on insert from GetNextValue with the key
' code LocalUseCode and also store a CaptionId. The generator is configured as in
' LocalUseCaptionMapping, differing only in key code and output property name. It is passed as the
' last argument of the ValueId mapping.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class LocalUseCodeMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New FieldMappings

        Dim ValueIdGenerator As New DRALENIA.BPDS.ValueGenerator
        With ValueIdGenerator
            .By = DRALENIA.BPDS.ValueGenerator.Method.SQL
            .Function = "GetNextValue"
            .Parameters.Add("keycode", "LocalUseCode")
            .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            ' This parameter, OutputPropertyName and the ValueId mapping share one name; keep them
            ' in step when renaming.
            .Parameters.Add("ValueId", "")
            .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            .OutputPropertyName = "ValueId"
        End With

        With mappings
            .TableName = "LOCALUSECODE"
            .Add(New FieldMapping("ValueId", "VALUEID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NUMBER, 0, ValueIdGenerator))
            ' CaptionId here is an ordinary Int32 field tagged CymType with no generator, so its
            ' value comes from the object being saved rather than from GetNextValue.
            .Add(New FieldMapping("CaptionId", "CAPTIONID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.NUMBER, 0, FieldMapping.FieldTypeEnum.CymType))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 50))
            .Add(New FieldMapping("IsInUse", "INUSE", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 1))

            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 3))

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            ' SortValue uses the same mixed-case spelling for both property and column, unlike the
            ' upper-case columns around it.
            .Add(New FieldMapping("SortValue", "SortValue", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.NUMBER, 0, FieldMapping.FieldTypeEnum.CymType))

        End With

        Return mappings

    End Function
End Class
End Namespace
