' Maps monitor-resource objects onto MONITORRESOURCE. The key MonitorResourceId passes neither a
' length nor a field type. Two Boolean properties are stored in one-character Char columns, which
' leaves the conversion between them to the mapping framework.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common.Mapping

    Public Class MonitorResourceMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "MONITORRESOURCE"
                .Add(New FieldMapping("MonitorResourceId", "MONITORRESOURCEID", True, GetType(System.Int32).Name, DataType.Number))
                .Add(New FieldMapping("UserId", "USERID", False, GetType(System.String).Name, DataType.Char, 6))
                ' Property and column names diverge here: ResourceName reads NAME, ResourceTypeId
                ' reads RESOURCETYPE and is typed String, and IsNoDelete reads NODELETE.
                .Add(New FieldMapping("ResourceName", "NAME", False, GetType(System.String).Name, DataType.Char, 101))
                .Add(New FieldMapping("ResourceTypeId", "RESOURCETYPE", False, GetType(System.String).Name, DataType.Char, 50))
                .Add(New FieldMapping("IsActive", "ISACTIVE", False, GetType(System.Boolean).Name, DataType.Char, 1))
                .Add(New FieldMapping("IsNoDelete", "NODELETE", False, GetType(System.Boolean).Name, DataType.Char, 1))
                ' The audit fields follow the same pattern as most sibling mappings: 20-character
                ' user IDs and Date-typed stamps tagged with the SystemAssigned create and modify
                ' types.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, GetType(System.String).Name, DataType.Char, 20, FieldMapping.FieldTypeEnum.SystemAssignedCreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedCreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, GetType(System.String).Name, DataType.Char, 20, FieldMapping.FieldTypeEnum.SystemAssignedModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedModifyDate))
            End With

            Return mappings
        End Function

    End Class
End Namespace
