' Maps MEDICALHOME to a generated MedicalHomeId, a Name and the audit columns. A ValueGenerator in
' insert mode calls GetNextValue with key code MedicalHome and the current user's name. It names
' MedicalHomeId, the field flagged True, as its output property.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class MedicalHomeMapping
    Inherits MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New FieldMappings

        Dim idGenerator As New DRALENIA.BPDS.ValueGenerator
        With idGenerator
            .By = DRALENIA.BPDS.ValueGenerator.Method.SQL
            .Function = "GetNextValue"
            .Parameters.Add("keycode", "MedicalHome")
            .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            ' This parameter shares its name with OutputPropertyName and the id property; all
            ' three must change together.
            .Parameters.Add("MedicalHomeId", "")
            .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            .OutputPropertyName = "MedicalHomeId"
        End With

        With mappings
            .TableName = "MEDICALHOME"
            .Add(New FieldMapping("MedicalHomeId", "MEDICALHOMEID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NUMBER, 0, idGenerator))
            ' The property is Name but the column is MEDICALHOMENAME, capped at 30 characters.
            .Add(New FieldMapping("Name", "MEDICALHOMENAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 30))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return mappings
    End Function

End Class
End Namespace
