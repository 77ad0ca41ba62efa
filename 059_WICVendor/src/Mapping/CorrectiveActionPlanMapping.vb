' Maps the CorrectiveActionPlan table. The layout is the same as CorrectiveActionMapping except
' for the key name and a long Comments field where ExternalID would be. GetMappings returns a new
' FieldMappings on each call, with the ID flagged True and the four tagged audit columns at the
' end.
#Region "Namespaces"

Imports DRALENIA.BPDS.DataAccess.Base

#End Region

#Region "CorrectiveActionPlanMapping Class"

Namespace Mapping

Public Class CorrectiveActionPlanMapping : Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fms As New DRALENIA.BPDS.DataAccess.FieldMappings
        With fms
            .TableName = "CorrectiveActionPlan"
            ' The ID is flagged True and typed Int32 with size 0, as the date columns below are.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CorrectiveActionPlanID", "CorrectiveActionPlanID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PlanDate", "PlanDate", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))
            ' Comments has size 4000, far above every other text field in these mappings, where
            ' the largest is 50.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Comments", "Comments", , , , 4000))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorID", "VendorID", , , , 6))
            ' The audit fields are identical to those in CorrectiveActionMapping, including the
            ' 20-character user IDs.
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
