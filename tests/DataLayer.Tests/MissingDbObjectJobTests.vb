Imports WIC.ServiceAgents

''' <summary>
''' P4 clinic report list > Upcoming High Risk Appointments (005 frmReportDialog, offline at the Central Clinic:
''' CalendarManager.GetUpcomingHighRiskAppointments over V_Upcoming_HighRisk_Appointments).
''' </summary>
Public Class UpcomingHighRiskAppointmentJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub OnlyTheHighRiskMembersAppointmentsAreListed()
        AddHousehold("10000051")
        AddMember("20000051", "10000051", "Hana", Today.AddYears(-2), "C", 51, Today.AddMonths(6))
        AddMember("20000052", "10000051", "Ivy", Today.AddYears(-3), "C", 52, Today.AddMonths(6))
        For Each cert In {New With {.Id = 51, .Wic = "20000051", .Risk = "Y"}, New With {.Id = 52, .Wic = "20000052", .Risk = "N"}}
            Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, AGENCYID, SERVICESITEID, CERTWICSTATUS, HIGHRISK, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES ({0}, '{1}', '2026-01-05', '2026-01-05', '{2:yyyy-MM-dd}', '010', '011', 'C', '{3}', 'setup', '2026-01-05', 'N')", cert.Id, cert.Wic, Today.AddMonths(6), cert.Risk)
        Next
        Dim calendar = Instance.CalendarServicesAgent()
        For Each wicId In {"20000051", "20000052"}
            Dim appointment As New WIC.Calendar.Appointment
            appointment.AgencyId = "010" : appointment.ClinicId = "011" : appointment.AppointmentTypeId = 1 : appointment.ResourceId = 1 : appointment.ResourceColumn = 1
            appointment.ApptDate = Today.AddDays(3) : appointment.AppointmentTime = "1000" : appointment.Duration = 30
            appointment.HouseholdId = "10000051" : appointment.StateWicId = wicId
            calendar.SaveAppointment(appointment)
        Next

        Dim listed = calendar.GetUpcomingAppointments("010", "011", Today, Today.AddDays(14), 0, True).Cast(Of WIC.Calendar.AppointmentListItem)().ToList()

        Assert.Equal({"20000051"}, listed.Select(Function(a) a.StateWicId))
        Assert.Equal("Lee, Hana", listed(0).MemberName)
        Assert.Equal("5555550123", listed(0).Telephone)
    End Sub

End Class
