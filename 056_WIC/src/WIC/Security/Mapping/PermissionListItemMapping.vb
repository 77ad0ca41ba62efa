' Describes permission list items as read from the V_PERMISSIONS view. GetMappings builds a fresh
' field list on each call.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.ValueGenerator

Namespace WIC.Security.Mapping
Public Class PermissionListItemMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings

        With mappings
            .TableName = "V_PERMISSIONS"
            ' All three ID fields are tagged IgnoreOnInsertOrUpdate and none is passed True as the
            ' third argument, unlike PermissionMapping, where PermissionId is.
            .Add(New FieldMapping("PermissionId", "PERMISSIONID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertOrUpdate))
            .Add(New FieldMapping("AccessLevelId", "ACCESSLEVELID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertOrUpdate))
            .Add(New FieldMapping("FeatureId", "FEATUREID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertOrUpdate))
            ' The two description fields use the shorter FieldMapping constructor with no size
            ' argument, while FeaturePermissionListItemMapping passes 0 for the same pair.
            .Add(New FieldMapping("FeatureDescription", "FEATUREDESCRIPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.String))
            .Add(New FieldMapping("AccessLevelDescription", "ACCESSDESCRIPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.String))
        End With

        Return mappings
    End Function
End Class
End Namespace
