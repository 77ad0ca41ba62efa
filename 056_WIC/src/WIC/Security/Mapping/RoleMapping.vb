' Describes the Role table with a value generator that supplies RoleId on insert, and offers it
' both cached and fresh. GetMappings calls GetNewMappings once and keeps that result in the Shared
' Mappings field. GetNewMappings builds a new generator and field list on every call.
Namespace WIC.Security.Mapping

Public Class RoleMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    ''' <summary>
    ''' Set by the first GetMappings call and never replaced, so its generator keeps the principal
    ''' name read at that time.
    ''' </summary>
    Private Shared Mappings As DRALENIA.BPDS.DataAccess.FieldMappings

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        If Mappings Is Nothing Then
            Mappings = GetNewMappings()
        End If

        Return Mappings
    End Function

    ''' <summary>
    ''' Reads Thread.CurrentPrincipal.Identity.Name each time it runs, so callers get the current
    ''' user in the ModifyUserId parameter here rather than the name stored in the cached copy.
    ''' </summary>
    Public Shared Function GetNewMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        ' Runs stored procedure GetNextValue with keycode Role, only in Insert mode, and reports
        ' the result under RoleId, the field it is attached to below.
        Dim generator As New DRALENIA.BPDS.ValueGenerator

        With generator
            .By = DRALENIA.BPDS.ValueGenerator.Method.Stored_Procedure
            .Function = "GetNextValue"
            .Parameters.Add("keycode", "Role")
            .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            .Parameters.Add("RoleId", "")
            .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            .OutputPropertyName = "RoleId"
        End With

        Dim result As New DRALENIA.BPDS.DataAccess.FieldMappings

        With result
            .TableName = "Role"
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("RoleId", "RoleID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 4, generator))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Name", "RoleName", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Description", "DESCRIPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 135))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnUpdate))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnUpdateTimestamp))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsert))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertTimestamp))
        End With

        Return result
    End Function
End Class
End Namespace
