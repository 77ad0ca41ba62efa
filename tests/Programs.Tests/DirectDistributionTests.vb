''' <summary>DirectDistribution's start-up (StartUp.Main) on an offline workstation of a state that uses local MIMETO servers.</summary>
Public Class DirectDistributionTests
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        server.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub OfflineInAStateWithLocalServersItRefusesToRunAndOpensNoWindow()
        Dim run As ProgramRun = ProgramRun.Run(AddressOf DirectDistribution.StartUp.Main)

        ' run.ToString() is the failure text, so a timeout reports what the run captured.
        Assert.False(run.TimedOut, run.ToString())
        Assert.Null(run.Exception)
        ' Assert.Single fails unless exactly one message box was shown; its caption and text
        ' identify the offline refusal.
        Dim message As ProgramRun.Message = Assert.Single(run.Messages)
        Assert.Equal("Direct Distribution", message.Caption)
        Assert.Equal("The Direct Distribution application cannot run at this time because the WIC Session Manager is in offline mode.", message.Text)
        Assert.Empty(run.Windows)
    End Sub

    <Fact>
    Public Sub StaffWithPrintOnFoodDistributionReportsRunTheAgencyReportTheListOffersThem()
        ' D3: a role holding Print on the food distribution reports only; the list offers the agency report, a double-click runs it.
        Dim offered As String() = Nothing
        ' Builds a staff member whose only role has Print on FoodDistributionReports, for agency
        ' 010 and clinic 011, then opens the reports window on the run's thread.
        Dim run As ProgramRun = ProgramRun.Run(
            Sub()
                Dim role As New WIC.Security.Role("Agency reports")
                role.FeaturePermissionListItems.Add(New WIC.Security.FeaturePermissionListItem(WIC.Security.AccessLevelTypeEnum.Print, WIC.Security.FeatureTypeEnum.FoodDistributionReports))
                Dim roles As New WIC.Security.Roles
                roles.Add(role)
                Dim user As WIC.Security.IUser = WIC.Security.UserFactory.Create()
                user.UserId = "clinic1"
                Dim clinic As New WIC.Security.Location
                clinic.AgencyId = "010"
                clinic.ClinicId = "011"
                WIC.Shared.Security.ApplicationManager.CurrentStaffMember = WIC.Security.StaffMemberFactory.Create(user, roles, clinic)
                Using reports As New DirectDistribution.frmGenerateReports()
                    reports.Show()
                    Dim list As System.Windows.Forms.ListView = CType(reports.Controls.Find("lstReportSelection", True).Single(), System.Windows.Forms.ListView)
                    offered = list.Items.Cast(Of System.Windows.Forms.ListViewItem)().Select(Function(i) i.Text).ToArray()
                    list.Items(0).Selected = True
                    ' The private double-click handler is invoked through reflection with the
                    ' first item selected, standing for the user's double-click.
                    GetType(DirectDistribution.frmGenerateReports).GetMethod("lstReportSelection_DoubleClick", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).Invoke(reports, {list, EventArgs.Empty})
                End Using
            End Sub)

        Assert.Null(run.Exception)
        Assert.Equal({"Food Distribution Report - Agency"}, offered)
        ' No message box means the double-clicked report ran without a refusal or an error prompt.
        Assert.Empty(run.Messages)
    End Sub

End Class
