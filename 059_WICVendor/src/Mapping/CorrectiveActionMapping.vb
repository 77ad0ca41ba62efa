' Maps the CorrectiveAction table for the data-access library. GetMappings builds a new
' FieldMappings on each call: an integer ID flagged True, a plan date, two short text fields, and
' then the four audit columns that most of the other table mappings share.
#Region "Namespaces"

Imports DRALENIA.BPDS.DataAccess.Base

#End Region

#Region "CorrectiveActionMapping Class"

Namespace Mapping

Public Class CorrectiveActionMapping : Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fms As New DRALENIA.BPDS.DataAccess.FieldMappings
        With fms
            .TableName = "CorrectiveAction"
            ' CorrectiveActionID passes True as the third argument, the same flag carried by the
            ' leading ID in most of the other mappings here.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CorrectiveActionID", "CorrectiveActionID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PlanDate", "PlanDate", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ExternalID", "ExternalID", , , , 10))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorID", "VendorID", , , , 6))
            ' The audit property names differ from their columns (CreateDate maps to CREATEDTTM,
            ' ModifyDate to MODIFYDTTM). Each audit field carries a FieldTypeEnum tag naming its
            ' role: creating user, creating date, last-update user or last-update date.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", , , , 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", , , , 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.LastUpdateUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.LastUpdateDate))

        End With
        GetMappings = fms
    End Function

End Class

End Namespace


#End Region
