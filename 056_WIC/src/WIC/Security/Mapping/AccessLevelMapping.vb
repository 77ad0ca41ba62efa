' Describes how access level objects map to the ACCESSLEVEL table: an integer key, a description
' and the four audit columns tagged as control fields.
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Security.Mapping
    Public Class AccessLevelMapping : Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

#Region "Instance Variables"

        Private Shared Mappings As FieldMappings

#End Region

#Region "Constructors"

        Public Shared Function GetMappings() As FieldMappings
            ' Built once and kept in a shared field, so every caller gets the same FieldMappings
            ' instance, and a change to it affects all callers. The field is assigned only after
            ' all fields are added.
            If Mappings Is Nothing Then
                Dim built As New FieldMappings

                With built
                    .TableName = "ACCESSLEVEL"
                    '// SYSTEM CONTROL
                    .Add(New FieldMapping("AccessLevelId", "ACCESSLEVELID", True, "Int32", DataType.Int32))
                    .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String))
                    .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ControlCreateUser))
                    .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ControlCreateDate))
                    .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ControlModifyUser))
                    .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ControlModifyDate))
                End With
                Mappings = built
            End If
            Return Mappings
        End Function

#End Region

    End Class
End Namespace
