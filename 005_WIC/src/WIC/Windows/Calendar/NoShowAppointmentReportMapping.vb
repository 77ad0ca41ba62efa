' Sets up a table mapping for a no-show appointment report. The constructor passes
' "NoShowAppointment_ttx" and "NoShowAppointmentListItem" to the base TTXTableMapping, then sets
' TTXFieldMappings to ten field name pairs.
Imports WIC.Reporting

Namespace WIC.Windows.Calendar

    Public Class NoShowAppointmentReportMapping
        Inherits TTXTableMapping

        Public Sub New()
            MyBase.New("NoShowAppointment_ttx", "NoShowAppointmentListItem")
            ' The array is assigned after MyBase.New because Visual Basic requires the base
            ' constructor call to be the first statement. Every pair here uses the same name on
            ' both sides, so renaming a field means editing both strings.
            TTXFieldMappings = New TTXFieldMapping() { _
                New TTXFieldMapping("AgencyId", "AgencyId"), _
                New TTXFieldMapping("AgencyName", "AgencyName"), _
                New TTXFieldMapping("ClinicId", "ClinicId"), _
                New TTXFieldMapping("ClinicName", "ClinicName"), _
                New TTXFieldMapping("AppointmentDate", "AppointmentDate"), _
                New TTXFieldMapping("ShortTime", "ShortTime"), _
                New TTXFieldMapping("TotalAppointments", "TotalAppointments"), _
                New TTXFieldMapping("AppointmentsKept", "AppointmentsKept"), _
                New TTXFieldMapping("AppointmentsMissed", "AppointmentsMissed"), _
                New TTXFieldMapping("TimeSliceId", "TimeSliceId")}
        End Sub

    End Class

End Namespace
