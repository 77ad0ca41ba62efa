' Maps EventFollowupId and Days to the ACTIONDATES table as Int32 fields of length 5, with True as
' the third argument only for EventFollowupId. ActionDateListMapping differs only in reading
' V_ACTIONDATES.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    ''' <summary>
    ''' Summary description for ActionDateMapping.
    ''' </summary>
    Public Class ActionDateMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim fms As New FieldMappings

            With fms
                .TableName = "ACTIONDATES"
                .Add(New FieldMapping("EventFollowupId", "EVENTFOLLOWUPID", True, "Int32", DataType.DbInt, 5))
                .Add(New FieldMapping("Days", "DAYS", False, "Int32", DataType.DbInt, 5))
            End With

            Return fms
        End Function
    End Class
End Namespace
