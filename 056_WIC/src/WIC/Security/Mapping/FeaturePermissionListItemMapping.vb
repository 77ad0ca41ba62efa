' Describes how feature-permission list items map onto the V_ROLEPERMISSION view, and hands out
' one shared description for the life of the process. GetMappings builds the field list on its
' first call and stores it in the Shared Mappings field. Every later call returns that same
' instance, so all callers see any change one caller makes to it.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.ValueGenerator

Namespace WIC.Security.Mapping
Public Class FeaturePermissionListItemMapping
    Inherits MappingBase

    ''' <summary>
    ''' Stays Nothing until the first GetMappings call, then holds the one instance that every
    ''' caller receives.
    ''' </summary>
    Private Shared Mappings As FieldMappings

    Public Shared Function GetMappings() As FieldMappings
        If Mappings Is Nothing Then
            Dim built As New FieldMappings
            With built
                .TableName = "V_ROLEPERMISSION"
                ' The three integer ID fields are tagged IgnoreOnInsertOrUpdate with size 4, while
                ' the three description fields below carry no tag and size 0.
                .Add(New FieldMapping("PermissionId", "PermissionID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 4, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertOrUpdate))
                .Add(New FieldMapping("AccessLevel", "AccessLevelID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 4, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertOrUpdate))
                .Add(New FieldMapping("Feature", "FeatureID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 4, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertOrUpdate))
                .Add(New FieldMapping("FeatureDescription", "FeatureDescription", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 0))
                .Add(New FieldMapping("AccessLevelDescription", "AccessDescription", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 0))
                .Add(New FieldMapping("FeatureGroup", "FeatureGroup", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 0))
            End With
            Mappings = built
        End If

        Return Mappings
    End Function
End Class
End Namespace
