' Maps AppointmentListItem fields for the rptUpcomingHighRisk_TTX report. The constructor hands
' both names to TTXTableMapping, then assigns the inherited TTXFieldMappings array, so the mapping
' is complete as soon as an instance exists.
Imports WIC.Reporting

Namespace WIC.Windows.Calendar

    ''' <summary>
    ''' Built on the same AppointmentListItem as UpcomingApptsReportMapping. It carries IsHighRisk
    ''' and AppointmentResourceId instead of TypeDescription and Disability, and its list is
    ''' maintained separately.
    ''' </summary>
    Public Class UpcomingHighRiskApptsReportMapping
        Inherits TTXTableMapping

        Public Sub New()
            MyBase.New("rptUpcomingHighRisk_TTX", "AppointmentListItem")

            ' Each of the 14 pairs repeats one string for both arguments; since the names are
            ' plain strings, a renamed property or report field is not caught at compile time and
            ' must be changed here as well.
            TTXFieldMappings = New TTXFieldMapping() { _
                New TTXFieldMapping("AgencyId", "AgencyId"), _
                New TTXFieldMapping("AgencyName", "AgencyName"), _
                New TTXFieldMapping("ClinicId", "ClinicId"), _
                New TTXFieldMapping("ClinicName", "ClinicName"), _
                New TTXFieldMapping("MemberName", "MemberName"), _
                New TTXFieldMapping("AppointmentDate", "AppointmentDate"), _
                New TTXFieldMapping("AppointmentTime", "AppointmentTime"), _
                New TTXFieldMapping("AppointmentResourceId", "AppointmentResourceId"), _
                New TTXFieldMapping("ResourceName", "ResourceName"), _
                New TTXFieldMapping("StateWicId", "StateWicId"), _
                New TTXFieldMapping("HouseholdId", "HouseholdId"), _
                New TTXFieldMapping("IsHighRisk", "IsHighRisk"), _
                New TTXFieldMapping("IsInterpreterNeeded", "IsInterpreterNeeded"), _
                New TTXFieldMapping("Telephone", "Telephone")}
        End Sub

    End Class

End Namespace
