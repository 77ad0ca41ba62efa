Imports WIC.ServiceAgents

''' <summary>
''' P4 Appointments (005 frmAppointmentScheduling): before every booking the window asks the calendar agent whether
''' the member already has an appointment overlapping the new one (IsAppointmentScheduledByStatewicid, the time as
''' HHmm). Its SQL adds the stored time, STUFF'ed to 'HH:mm', to the appointment's date as SQL Server does.
''' </summary>
Public Class AppointmentBookingJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub AMemberBookedAtADateAndTimeIsFoundScheduledThenAndNotAtAnotherTime()
        AddHousehold("10000002")
        AddMember("20000002", "10000002", "Dana", Today.AddYears(-3), "C")
        Dim calendar = Instance.CalendarServicesAgent()
        Dim appointment As New WIC.Calendar.Appointment
        appointment.AgencyId = "010" : appointment.ClinicId = "011" : appointment.AppointmentTypeId = 1 : appointment.ResourceId = 1 : appointment.ResourceColumn = 1
        appointment.ApptDate = Today.AddDays(7) : appointment.AppointmentTime = "0930" : appointment.Duration = 30
        appointment.HouseholdId = "10000002" : appointment.StateWicId = "20000002"
        calendar.SaveAppointment(appointment)

        ' As frmAppointmentScheduling asks: the active day's date, the slot's time as HHmm, the chosen duration.
        Assert.True(calendar.IsAppointmentScheduledByStatewicid("20000002", Today.AddDays(7), "0930", 30))
        Assert.True(calendar.IsAppointmentScheduledByStatewicid("20000002", Today.AddDays(7), "0945", 15))
        Assert.False(calendar.IsAppointmentScheduledByStatewicid("20000002", Today.AddDays(7), "1000", 30))
        Assert.False(calendar.IsAppointmentScheduledByStatewicid("20000002", Today.AddDays(8), "0930", 30))
    End Sub

    ''' <summary>P4 Print Appointment Notice (005 ctlAppointments, frmGenerateAppointmentNotice) for the shipped Ana Rivera:
    ''' her booked appointment lists her household's language as the English code the notice sends ('3').</summary>
    <Fact>
    Public Sub TheShippedHouseholdsAppointmentGoesToTheEnglishNotice()
        Dim calendar = Instance.CalendarServicesAgent()
        Dim appointment As New WIC.Calendar.Appointment
        appointment.AgencyId = "010" : appointment.ClinicId = "011" : appointment.AppointmentTypeId = 1 : appointment.ResourceId = 1 : appointment.ResourceColumn = 1
        appointment.ApptDate = Today.AddDays(9) : appointment.AppointmentTime = "1030" : appointment.Duration = 15
        appointment.HouseholdId = "00000101" : appointment.StateWicId = "00000101"
        calendar.SaveAppointment(appointment)

        Dim booked = calendar.GetSchedules("010", String.Empty, Nothing, "00000101", 0).Cast(Of WIC.Calendar.ScheduleListItem)().First()
        Assert.Equal("3", booked.LanguagePreferred)
    End Sub

End Class
