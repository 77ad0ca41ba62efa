' Sets up a table mapping for a per-participant appointment schedule report. The constructor hands
' "ParticipantAppointment_TTX" and "ParticipantScheduleListItem" to the base TTXTableMapping. It
' then fills TTXFieldMappings with nineteen name pairs covering household, mailing, schedule and
' follow-up fields.
Imports WIC.Reporting

Namespace WIC.Windows.Calendar

    Public Class ParticipantAppointmentScheduleReportMapping
        Inherits TTXTableMapping

        Public Sub New()
            MyBase.New("ParticipantAppointment_TTX", "ParticipantScheduleListItem")

            ' Eighteen of the nineteen pairs repeat one name on both sides. The FollowupDate pair
            ' alone differs, pairing FollowupDate with FormattedFollowupDate, so a rename on
            ' either side of that pair has to be matched here by hand.
            TTXFieldMappings = New TTXFieldMapping() { _
                New TTXFieldMapping("HouseholdId", "HouseholdId"), _
                New TTXFieldMapping("StateWicId", "StateWicId"), _
                New TTXFieldMapping("MemberName", "MemberName"), _
                New TTXFieldMapping("MailAddress", "MailAddress"), _
                New TTXFieldMapping("MailCity", "MailCity"), _
                New TTXFieldMapping("MailState", "MailState"), _
                New TTXFieldMapping("MailZip", "MailZip"), _
                New TTXFieldMapping("Telephone", "Telephone"), _
                New TTXFieldMapping("ScheduleDate", "ScheduleDate"), _
                New TTXFieldMapping("ScheduleTime", "ScheduleTime"), _
                New TTXFieldMapping("AppointmentType", "AppointmentType"), _
                New TTXFieldMapping("ResourceName", "ResourceName"), _
                New TTXFieldMapping("WicStatus", "WicStatus"), _
                New TTXFieldMapping("GroupTopic", "GroupTopic"), _
                New TTXFieldMapping("CreateDate", "CreateDate"), _
                New TTXFieldMapping("ScheduleKept", "ScheduleKept"), _
                New TTXFieldMapping("FollowupDate", "FormattedFollowupDate"), _
                New TTXFieldMapping("AppointmentComments", "AppointmentComments"), _
                New TTXFieldMapping("FollowupComments", "FollowupComments")}
        End Sub

    End Class

End Namespace
