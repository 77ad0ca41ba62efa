' Maps DENIALREASON rows, which pair a denial ID with a three-character reason code. GetMappings
' returns a new FieldMappings on each call, with both of those fields flagged True, followed by an
' update-record code and the four audit columns.
#Region "Namespaces"

Imports DRALENIA.BPDS.DataAccess.Base

#End Region

#Region "DenialReasonMapping Class"

Namespace Mapping

Public Class DenialReasonMapping : Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fms As New DRALENIA.BPDS.DataAccess.FieldMappings
        With fms
            .TableName = "DENIALREASON"
            ' DenialId uses the same column name and flags as in DenialMapping.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DenialId", "DENIALID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Searchable))
            ' Reason also passes True, so this mapping flags two fields, as
            ' EventRelationshipMapping does. The property name Reason differs from the column name
            ' DENIALREASON.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Reason", "DENIALREASON", True, , , 3))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdatedRecordCode", "UPDATERECORD", , , , 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", , , , 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", , , , 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.LastUpdateUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.LastUpdateDate))

        End With
        GetMappings = fms
    End Function

End Class

#End Region

End Namespace
