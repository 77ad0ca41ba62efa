Imports System.Windows.Forms
Imports WIC.ServiceAgents
Imports WIC.Shared.Security

''' <summary>
''' P11: the Participant List's Activities menu starts the EBT food instrument disposition look-up.
''' </summary>
Public Class EbtDispositionMenuTests
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        server.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub TheActivitiesMenuItemOpensTheEbtDispositionSearch()
        Dim run As ProgramRun = ProgramRun.Run(
            Sub()
                ' At the Central Clinic (location 2). The window is made before the sign-in: it reads its appSettings, which
                ' the first web service client replaces (see MonthEndTests); then clinic1 signs in with his roles there.
                Dim clinic As New WIC.Security.Location With {.LocationId = 2, .AgencyId = "010", .ClinicId = "011"}
                ApplicationManager.CurrentStaffMember = WIC.Security.StaffMemberFactory.Create(New WIC.Security.User With {.UserId = "clinic1"}, New WIC.Security.Roles, clinic)
                Using list As New ParticipantList.frmParticipantList()
                    ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
                    ApplicationManager.CurrentStaffMember = WIC.Security.StaffMemberFactory.Create(New AuthenticationManager().CurrentUser, Instance.SecurityServicesAgent().GetRoles("clinic1", 2), clinic)
                    Dim activities As MenuItem = list.Menu.MenuItems.Cast(Of MenuItem)().Single(Function(m) m.Text = "&Activities")
                    activities.MenuItems.Cast(Of MenuItem)().Single(Function(m) m.Text = "&EBT Food Instrument Disposition").PerformClick()
                End Using
            End Sub)

        Assert.False(run.TimedOut, run.ToString())
        Assert.Null(run.Exception)
        Assert.Contains(run.Windows, Function(w) w.StartsWith("ParticipantList.frmEBTFoodInstrumentSearch:"))
    End Sub

End Class
