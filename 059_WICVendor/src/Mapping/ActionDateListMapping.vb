' Maps EventFollowupId and Days to the V_ACTIONDATES source, both as Int32 with length 5; only
' EventFollowupId has True as the third argument. This matches ActionDateMapping except for the
' table name.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    ''' <summary>
    ''' Summary description for ActionDateListMapping.
    ''' </summary>
    Public Class ActionDateListMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim fms As New FieldMappings

            With fms
                .TableName = "V_ACTIONDATES"
                .Add(New FieldMapping("EventFollowupId", "EVENTFOLLOWUPID", True, "Int32", DataType.DbInt, 5))
                .Add(New FieldMapping("Days", "DAYS", False, "Int32", DataType.DbInt, 5))

            End With

            Return fms
        End Function
    End Class
End Namespace
