Imports DRALENIA
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Entities
Imports WIC.Vendor.BusinessLayer
Imports WIC.Vendor.BusinessObjects
Imports WIC.Vendor.Interface
Imports DRALENIA.BPDS.DataAccess.Exceptions

Namespace Mapping
    Public Class FollowupRelationshipMapping
        Inherits MappingBase
#Region "Methods"
        Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
            Dim mappings As New BPDS.DataAccess.FieldMappings

            With mappings
                .TableName = "FOLLOWUPRELATIONSHIP"
                .Add(New FieldMapping("ParentFollowupActivityId", "PARENTFOLLOWUPACTIVITYID", True, "Int32", BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Internal))
                .Add(New FieldMapping("ChildFollowupActivityId", "CHILDFOLLOWUPACTIVITYID", True, "Int32", BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Internal))
                .Add(New FieldMapping("ChildFollowupActivityTypeCode", "CHILDFOLLOWUPACTIVITYTYPE", False, "Int32", BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Internal))
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", BPDS.DataAccess.DataType.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", BPDS.DataAccess.DataType.String, 20, FieldMapping.FieldTypeEnum.Insert))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", BPDS.DataAccess.DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", BPDS.DataAccess.DataType.String, 20, FieldMapping.FieldTypeEnum.ReadOnly))

                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", BPDS.DataAccess.DataType.Date, 0, FieldMapping.FieldTypeEnum.AutoModify))
            End With
            Return mappings
        End Function
#End Region
    End Class
End Namespace
