' Maps EVENTRELATIONSHIP rows, which tie an event ID to a follow-up activity ID along with an
' integer event type. GetMappings returns a new FieldMappings on each call. Both IDs are flagged
' True and all three integers are searchable, followed by an update-record code and the four audit
' columns.
#Region "Namespaces"

Imports DRALENIA.BPDS.DataAccess.Base

#End Region

#Region "EventRelationshipMapping Class"

Namespace Mapping

Public Class EventRelationshipMapping : Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fms As New DRALENIA.BPDS.DataAccess.FieldMappings
        With fms
            .TableName = "EVENTRELATIONSHIP"
            ' The first of two fields flagged True here.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EventId", "EVENTID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Searchable))
            ' FollowupActivityId is also flagged True, so this mapping, like DenialReasonMapping,
            ' carries the flag on two fields.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FollowupActivityId", "FOLLOWUPACTIVITYID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Searchable))
            ' EventTypeCode maps column EVENTTYPE as Int32 and is searchable but not flagged True.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EventTypeCode", "EVENTTYPE", , "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Searchable))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecordCode", "UPDATERECORD", , , , 1))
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
