''' <summary>DirectDistribution's start-up (StartUp.Main) on an offline workstation of a state that uses local MIMETO servers.</summary>
Public Class DirectDistributionTests
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        server.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub OfflineInAStateWithLocalServersItRefusesToRunAndOpensNoWindow()
        Dim run As ProgramRun = ProgramRun.Run(AddressOf DirectDistribution.StartUp.Main)

        Assert.False(run.TimedOut, run.ToString())
        Assert.Null(run.Exception)
        Dim message As ProgramRun.Message = Assert.Single(run.Messages)
        Assert.Equal("Direct Distribution", message.Caption)
        Assert.Equal("The Direct Distribution application cannot run at this time because the WIC Session Manager is in offline mode.", message.Text)
        Assert.Empty(run.Windows)
    End Sub

    <Fact>
    Public Sub StaffWithPrintOnFoodDistributionReportsRunTheAgencyReportTheListOffersThem()
        ' D3: a role holding Print on the food distribution reports only; the list offers the agency report, a double-click runs it.
        Dim principal As System.Security.Principal.IPrincipal = System.Threading.Thread.CurrentPrincipal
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
        Dim messages As New List(Of String)
        Try
            Using reports As New DirectDistribution.frmGenerateReports(), clock As New System.Windows.Forms.Timer With {.Interval = 200}
                AddHandler clock.Tick, Sub()
                                           For Each open As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f IsNot reports).ToList()
                                               If open.GetType().Name.Contains("MessageBox") Then messages.Add(CStr(open.GetType().GetField("msgbox_text", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).GetValue(open)))
                                               open.Close()
                                           Next
                                       End Sub
                reports.Show()
                Dim list As System.Windows.Forms.ListView = CType(reports.Controls.Find("lstReportSelection", True).Single(), System.Windows.Forms.ListView)
                Assert.Equal({"Food Distribution Report - Agency"}, list.Items.Cast(Of System.Windows.Forms.ListViewItem)().Select(Function(i) i.Text))
                list.Items(0).Selected = True
                clock.Start()
                GetType(DirectDistribution.frmGenerateReports).GetMethod("lstReportSelection_DoubleClick", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).Invoke(reports, {list, EventArgs.Empty})
                clock.Stop()
            End Using
        Finally
            System.Threading.Thread.CurrentPrincipal = principal
        End Try
        Assert.Empty(messages)
    End Sub

End Class
