' Maps the V_WaitingListItems source to rows listing each waiting participant with clinic, agency,
' status, contact flags and key dates. No column is flagged True in the third argument and none
' carries an audit tag.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class WaitingListItemMapping : Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings

        With mappings
            .TableName = "V_WaitingListItems"
            ' ClinicId reads SERVICESITEID, the same clinic-to-service-site pairing used in the
            ' transfer history mapping.
            .Add(New FieldMapping("ClinicId", "SERVICESITEID", False, "String", DataType.String, 3))
            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
            .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
            .Add(New FieldMapping("ParticipantName", "PARTICIPANTNAME", False, "String", DataType.String, 48))
            .Add(New FieldMapping("WicStatus", "WICSTATUS", False, "String", DataType.String, 1))
            ' The five Boolean properties in this mapping, from ApptScheduledFlag to
            ' IsActivationNoticeQueued, each sit over a one-character String column.
            .Add(New FieldMapping("ApptScheduledFlag", "APPTSCHEDULEDFLAG", False, "Boolean", DataType.String, 1))
            .Add(New FieldMapping("Telephone1", "TELEPHONE1", False, "String", DataType.String, 10))
            .Add(New FieldMapping("HasCallPlaced", "CALLPLACED", False, "Boolean", DataType.String, 1))
            .Add(New FieldMapping("HasLetterSent", "LETTERSENT", False, "Boolean", DataType.String, 1))
            ' Priority is a one-character string here, not the Int32 used by the eligibility
            ' criteria mapping.
            .Add(New FieldMapping("Priority", "PRIORITY", False, "String", DataType.String, 1))
            .Add(New FieldMapping("DateOfBirth", "DATEOFBIRTH", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("HasCompletedCertificationAttempt", "HASCOMPLETEDCERTIFICATIONATTEMPT", False, "Boolean", DataType.String, 1))
            .Add(New FieldMapping("IsActivationNoticeQueued", "ISACTIVATIONNOTICEQUEUED", False, "Boolean", DataType.String, 1))
            ' AddedDate reads WAITINGLISTDATE, so the property and column names differ.
            .Add(New FieldMapping("AddedDate", "WAITINGLISTDATE", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("ApplicationDate", "APPLICATIONDATE", False, "Date", DataType.DateTime, 0))
        End With
        Return mappings
    End Function
End Class
End Namespace
