' Describes the PERMISSION table and pairs its field list with a value generator that supplies
' PermissionId when a row is inserted. Each GetMappings call creates both the generator and the
' list anew, so no state is shared between calls. The ModifyUserId parameter holds whichever
' principal is current on the thread at that moment.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.ValueGenerator

Namespace WIC.Security.Mapping
Public Class PermissionMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        ' Configured to run stored procedure GetNextValue with keycode Permission, only in Insert
        ' mode, and to report the result under PermissionId.
        Dim generator As New DRALENIA.BPDS.ValueGenerator

        With generator
            .By = Method.Stored_Procedure
            .Function = "GetNextValue"
            .Parameters.Add("keycode", "Permission")
            .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            .Parameters.Add("PermissionId", "")
            .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            .OutputPropertyName = "PermissionId"
        End With

        Dim mappings As New FieldMappings

        With mappings
            .TableName = "PERMISSION"
            ' PermissionId is the one field given the generator and passed True as the third
            ' argument. AccessLevelId and FeatureId are tagged IgnoreOnInsertOrUpdate.
            .Add(New FieldMapping("PermissionId", "PERMISSIONID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, generator))
            .Add(New FieldMapping("AccessLevelId", "ACCESSLEVELID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertOrUpdate))
            .Add(New FieldMapping("FeatureId", "FEATUREID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertOrUpdate))
            ' The create and modify columns carry the same tags as in the LOCATION, Role and
            ' ROLEPERMISSION mappings.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnUpdate))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnUpdateTimestamp))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsert))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertTimestamp))
        End With

        Return mappings
    End Function
End Class
End Namespace
