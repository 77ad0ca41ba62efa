' Sets up a table mapping for an upcoming appointments report. The constructor passes
' "UpcomingAppointments.ttx" and "AppointmentListItem" to the base TTXTableMapping and then
' assigns fourteen field name pairs.
Imports WIC.Reporting

Namespace WIC.Windows.Calendar

    Public Class UpcomingApptsReportMapping
        Inherits TTXTableMapping

        Public Sub New()
            MyBase.New("UpcomingAppointments.ttx", "AppointmentListItem")

            ' Each pair repeats one name on both sides. The pairs are stored in the order written,
            ' so AgencyId and ClinicId sit at the end of the array rather than next to AgencyName
            ' and ClinicName.
            TTXFieldMappings = New TTXFieldMapping() { _
                New TTXFieldMapping("AgencyName", "AgencyName"), _
                New TTXFieldMapping("ClinicName", "ClinicName"), _
                New TTXFieldMapping("ResourceName", "ResourceName"), _
                New TTXFieldMapping("AppointmentDate", "AppointmentDate"), _
                New TTXFieldMapping("AppointmentTime", "AppointmentTime"), _
                New TTXFieldMapping("StateWicId", "StateWicId"), _
                New TTXFieldMapping("HouseholdId", "HouseholdId"), _
                New TTXFieldMapping("MemberName", "MemberName"), _
                New TTXFieldMapping("TypeDescription", "TypeDescription"), _
                New TTXFieldMapping("Telephone", "Telephone"), _
                New TTXFieldMapping("IsInterpreterNeeded", "IsInterpreterNeeded"), _
                New TTXFieldMapping("Disability", "Disability"), _
                New TTXFieldMapping("AgencyId", "AgencyId"), _
                New TTXFieldMapping("ClinicId", "ClinicId")}

        End Sub

    End Class

End Namespace
