Imports System.Reflection
Imports System.Windows.Forms
Imports WIC.ServiceAgents

''' <summary>The management console's jobs (WicMgmtConsole) through the web services, as the state office works.</summary>
Public Class ManagementConsoleJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    <Fact>
    Public Sub AUserAddedWithAStaffingAssignmentLogsInAtItsLocation()
        Dim key As String = Nothing, vector As String = Nothing
        WIC.Common.Utilities.GetParts(key, vector)
        ' As frmUserProfile fills a new user: active with no inactive date, the reset password, a role at a location.
        Dim profile As New WIC.Security.UserProfile()
        profile.UserId = "NURSE09"
        profile.FirstName = "NORA"
        profile.LastName = "NURSE"
        profile.IsActive = True
        profile.InactiveDate = Date.MinValue
        profile.Password = New DRALENIA.BPDS.Security.CryptographicProvider().Encrypt("Reset2024!", key, vector)
        Dim assignment As New WIC.Security.UserLocationRoleListItem()
        assignment.UserId = profile.UserId
        assignment.LocationId = 1
        assignment.RoleId = 1
        profile.UserLocationRoleListItems.Add(assignment)
        Dim sent As String = Nothing
        Call New Translator().toXML(profile, sent)

        Assert.False(CStr(ServiceInstance.SecurityServices().SaveUserProfile(sent)).StartsWith("<ERROR "))
        ' The user profile window opens the user with the assignment, which its OK saves back.
        Dim opened As New WIC.Security.UserProfile()
        Call New Translator().fromXML(ServiceInstance.SecurityServices().GetUserProfile("NURSE09"), CType(opened, BusinessObject))
        Assert.Equal("State Office", opened.UserLocationRoleListItems.Cast(Of WIC.Security.UserLocationRoleListItem)().Single().ClinicName)

        mServices.WorkOnlineAs("NURSE09", "Reset2024!")
        Dim user As New WIC.Security.User()
        Call New Translator().fromXML(ServiceInstance.SecurityServices().GetUser("NURSE09"), CType(user, BusinessObject))
        Assert.True(user.HasAllowedToLogin)
        Dim locations As New WIC.Security.Locations()
        Call New Translator().fromXML(ServiceInstance.SecurityServices().GetLocations("NURSE09"), CType(locations, BusinessObjectCollection))
        Assert.Equal(1, locations.Cast(Of WIC.Security.Location)().Single().LocationId)
    End Sub

    <Fact>
    Public Sub EachShippedUserOpensActiveWithADefaultViewAndStaysActiveWithARoleAdded()
        ' As Users > Open shows each shipped user (C2); then a role added to aide01's assignment, OK, and a login.
        Dim member As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        For Each userId As String In {"clinic1", "aide01", "batchuser"}
            Dim form As WicMgmtConsole.frmUserProfile = CType(Activator.CreateInstance(GetType(WicMgmtConsole.frmUserProfile), True), WicMgmtConsole.frmUserProfile)
            form.UserId = userId
            form.Mode = WIC.Windows.Common.FormModeTypeEnum.EditMode
            form.GetType().GetMethod("frmUserProfile_Load", member).Invoke(form, New Object() {form, EventArgs.Empty})
            Assert.True(CType(form.GetType().GetProperty("chkActive", member).GetValue(form), CheckBox).Checked, userId)
            Assert.Contains({"radOnsite", "radLocal", "radStatewide", "radAppointments", "radAgency"}, Function(name) CType(form.GetType().GetProperty(name, member).GetValue(form), RadioButton).Checked)
        Next

        Dim profile As WIC.Security.UserProfile = Instance.SecurityServicesAgent.GetUserProfile("aide01")
        profile.UserLocationRoleListItems.Add(New WIC.Security.UserLocationRoleListItem() With {.UserId = "aide01", .LocationId = 2, .RoleId = 1})
        Instance.SecurityServicesAgent.SaveUserProfile(profile)
        Assert.True(Instance.SecurityServicesAgent.GetUserProfile("aide01").IsActive)
        mServices.WorkOnlineAs("aide01", "Clinic123!")
        Dim user As New WIC.Security.User()
        Call New Translator().fromXML(ServiceInstance.SecurityServices().GetUser("aide01"), CType(user, BusinessObject))
        Assert.True(user.HasAllowedToLogin)
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    <Fact>
    Public Sub AChangedPasswordRuleIsSavedAndReadBackAsTheSettingsWindowShowsIt()
        ' As frmSettings loads the settings, changes the minimum length and saves them.
        Dim settings As New WIC.Common.SecuritySettings()
        Call New Translator().fromXML(ServiceInstance.SecurityServices().GetSecuritySettings(), CType(settings, BusinessObjectCollection))
        Dim setting As WIC.Common.SecuritySetting = CType(settings(0), WIC.Common.SecuritySetting)
        setting.PwdMinimumLength = 10
        Dim sent As String = Nothing
        Call New Translator().toXML(setting, sent)

        Assert.Equal("", ServiceInstance.SecurityServices().SaveSecuritySetting(sent))

        settings = New WIC.Common.SecuritySettings()
        Call New Translator().fromXML(ServiceInstance.SecurityServices().GetSecuritySettings(), CType(settings, BusinessObjectCollection))
        Assert.Equal(10, CType(settings(0), WIC.Common.SecuritySetting).PwdMinimumLength)
    End Sub

    <Fact>
    Public Sub ARoleAddedWithItsAccessLevelsIsReopenedWithThemAndAnEditedLevelIsSaved()
        ' As frmRoleProfile's OK sends them: in Add every feature with its level, in Edit the changed row only.
        Dim role As New WIC.Security.Role()
        role.Name = "Intake Clerk"
        role.Description = "Clinic intake"
        For Each pair As Integer() In {New Integer() {149, 2}, New Integer() {102, 4}, New Integer() {300, 1}}
            role.FeaturePermissionListItems.Add(New WIC.Security.FeaturePermissionListItem() With {.Feature = pair(0), .AccessLevel = pair(1)})
        Next
        Dim saved As WIC.Security.Role = Instance.SecurityServicesAgent.SaveRoleProfile(role, "clinic1")
        Dim levels = Function() Instance.SecurityServicesAgent.GetRoleProfile(saved.RoleId).FeaturePermissionListItems.Cast(Of WIC.Security.FeaturePermissionListItem)().ToDictionary(Function(p) p.Feature, Function(p) p.AccessLevel)
        Assert.Equal("Intake Clerk", Instance.SecurityServicesAgent.GetRoleProfile(saved.RoleId).Name)
        Assert.Equal(New Integer() {2, 4, 1}, {levels()(149), levels()(102), levels()(300)})

        saved.FeaturePermissionListItems = New WIC.Security.FeaturePermissionListItems()
        saved.FeaturePermissionListItems.Add(New WIC.Security.FeaturePermissionListItem() With {.Feature = 102, .AccessLevel = 2})
        Instance.SecurityServicesAgent.SaveRoleProfile(saved, "clinic1")
        Assert.Equal(New Integer() {2, 2, 1}, {levels()(149), levels()(102), levels()(300)})
    End Sub

    <Fact>
    Public Sub ARoleDeletedAfterALoginReadTheUsersRolesIsGoneFromTheRoles()
        ' As frmMain's Delete sends it, once a login has read the user's roles at the location (ApplicationManager).
        Dim role As New WIC.Security.Role()
        role.Name = "Test Delete Role"
        role.FeaturePermissionListItems.Add(New WIC.Security.FeaturePermissionListItem() With {.Feature = 149, .AccessLevel = 2})
        Dim saved As WIC.Security.Role = Instance.SecurityServicesAgent.SaveRoleProfile(role, "clinic1")
        Instance.SecurityServicesAgent.GetRoles("clinic1", 1)
        Dim sent As String = Nothing
        Call New Translator().toXML(New WIC.Security.Role() With {.RoleId = saved.RoleId, .Name = saved.Name}, sent)

        ServiceInstance.SecurityServices().DeleteRole(sent)

        Assert.Equal(0, CInt(mServices.NewCentralHelper().ExecuteScalar("SELECT COUNT(*) FROM Role WHERE RoleID = " & saved.RoleId)))
    End Sub

    <Fact>
    Public Sub TheClinicToDownloadTreeShowsTheOtherClinicsAndChecksTheOneTakenAlong()
        ' As frmClinicToDownload lists the downloadable clinics, shows the others under the first and checks a linked one.
        Dim form As New WicMgmtConsole.frmClinicToDownload()
        Dim member As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim combo As ComboBox = CType(form.GetType().GetProperty("cboSelectedClinic", member).GetValue(form), ComboBox)
        Dim tree As TreeView = CType(form.GetType().GetProperty("tvAgenciesAndClinics", member).GetValue(form), TreeView)
        form.GetType().GetMethod("LoadSelectedClinics", member).Invoke(form, Nothing)
        combo.SelectedIndex = 0
        Dim clinics As List(Of TreeNode) = tree.Nodes(0).Nodes.Cast(Of TreeNode)().SelectMany(Function(agency) agency.Nodes.Cast(Of TreeNode)()).ToList()
        Assert.Equal(combo.Items.Count - 1, clinics.Count)

        Dim links As New DataTable("MIMETO_SkeletonsForSelectedClinic")
        links.Columns.Add("SelectedClinicID", GetType(String))
        links.Columns.Add("SkeletonClinicID", GetType(String))
        links.Rows.Add(combo.SelectedValue.ToString(), clinics(0).Tag)
        Call New DataSyncServicesMIMETOAgent(True).MIMETO_SkeletonsForSelectedClinicInsert(links)
        combo.SelectedIndex = -1
        combo.SelectedIndex = 0

        Assert.True(tree.Nodes(0).Nodes(0).Nodes(0).Checked)
    End Sub

    <Fact>
    Public Sub AMacAddressApprovedInTheRemoteMachineWindowIsSavedAndACheckoutIsCheckedInByForce()
        ' As Remote Machines > Open does (C4): the grid's Approved column set to Yes as the combo leaves it, OK; then the
        ' force check-in of the other machine's open checkout.
        Dim form As New WicMgmtConsole.frmRemoteMachineMIMETO()
        form.RemoteMachine = Instance.SecurityServicesAgent.GetRemoteMachineByID("CLINIC-LAPTOP1")
        form.Mode = WIC.Windows.Common.FormModeTypeEnum.Edit
        Dim member As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        form.GetType().GetMethod("frmRemoteMachine_Load", member).Invoke(form, New Object() {form, EventArgs.Empty})
        Dim grid As DataGridView = CType(form.GetType().GetProperty("dgvMACAddresses", member).GetValue(form), DataGridView)
        grid("Approved", 0).Value = "Yes"
        form.GetType().GetMethod("btnOK_Click", member).Invoke(form, New Object() {form, EventArgs.Empty})
        Dim filter As New DataTable("DTParms", "nsDTParms")
        filter.Columns.Add("Parameter", GetType(String))
        filter.Columns.Add("Value", GetType(String))
        filter.Rows.Add("ClientComputerName", "CLINIC-LAPTOP1")
        Dim agent As New DataSyncServicesMIMETOAgent(True)
        Assert.Equal("Y", agent.MIMETO_MachineRegistrationGet(filter).Tables(0).Rows(0)("Approved"))

        Dim checkout As Ralrivel.DataSynchronizationMIMETO.Checkout = agent.CheckoutGetLastByMachineName("CLINIC-LAPTOP2", 1)(0)
        Assert.Equal(DateTime.MinValue, checkout.CheckInFinish)
        agent.DataSyncForceCheckIn(checkout.ID)
        Assert.NotEqual(DateTime.MinValue, agent.CheckoutGetLastByMachineName("CLINIC-LAPTOP2", 1)(0).CheckInFinish)
        Assert.True(Instance.SecurityServicesAgent.GetRemoteMachineByID("CLINIC-LAPTOP2").ForcedCheckInBoolean)
    End Sub

    <Fact>
    Public Sub TheOverallMetricsListTheShippedCheckInWithItsChangesAndConflict()
        ' As MIMETO Administration > Overall Metrics lists them (C5), which the checkout history detail prints.
        Dim checkIn As Ralrivel.DataSynchronizationMIMETO.MIMETO_OverallMetric = New DataSyncServicesMIMETOAgent(True).GetOverallMetrics().Cast(Of Ralrivel.DataSynchronizationMIMETO.MIMETO_OverallMetric)().Single(Function(metric) metric.MachineName = "CLINIC-LAPTOP1" AndAlso metric.DataSyncType = "I")
        Assert.Equal(19, checkIn.RecordVolume)
        Assert.Equal(1, checkIn.RecordConflicts)
        ' The row's Print Checkout History Detail reads that check-in's conflict into the report's data set.
        Dim parameters As New DataTable("DTParms", "nsDTParms")
        parameters.Columns.Add("Parameter", GetType(String))
        parameters.Columns.Add("Value", GetType(String))
        parameters.Rows.Add("CheckoutID", CStr(checkIn.ID))
        parameters.Rows.Add("DataSyncType", checkIn.DataSyncType)
        Assert.Equal("LASTNAME", New DataSyncServicesMIMETOAgent(True).rptMIMETO002(parameters).SynchronizationConflicts.Single().ColumnName)
    End Sub

    <Fact>
    Public Sub AVendorEmailSettingIsSavedAndReadBackAsTheConsoleListsIt()
        ' As the console's E-mail Settings edit does (C6): the vendors' e-mail request, a new server, saved and listed again.
        Dim request As WIC.Security.CommRequest = CType(Instance.SecurityServicesAgent.GetCommRequests("EMAIL", "VENDOR")(0), WIC.Security.CommRequest)
        request.ServerName = "mail.state.example"
        Dim sent As String = Nothing
        Call New Translator().toXML(request, sent)

        ServiceInstance.SecurityServices().SaveCommRequest(sent)

        Dim saved As WIC.Security.CommRequest = CType(Instance.SecurityServicesAgent.GetCommRequests("EMAIL", "VENDOR")(0), WIC.Security.CommRequest)
        Assert.Equal("mail.state.example", saved.ServerName)
    End Sub

    <Fact>
    Public Sub BothNotificationsDeletedAreHiddenAndSavedAway()
        ' WicRefUtil's notification list (U6), online as the console: Delete on Bo's row, then Ann's, each question answered Yes; OK saves.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO EBTNOTIFICATION (NOTIFICATIONID, FIRSTNAME, LASTNAME, EMAIL, ProcessType) VALUES (1, 'Ann', 'Lee', 'ann@example.org', 'EBT MAR'), (2, 'Bo', 'Diaz', 'bo@example.org', 'EBT MAR')")
        Dim shown As New List(Of String)
        Dim answer As New Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                        shown.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
                                        box.DialogResult = DialogResult.Yes
                                    Next
                                End Sub
        answer.Start()
        Using form As New WicRefUtil.frmNotification()
            form.Show()
            Dim grid As DataGridView = CType(form.GetType().GetProperty("dgvNotification", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form), DataGridView)
            grid.CurrentCell = grid("Delete", 1)
            form.GetType().GetMethod("DeleteCurrentRow", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, Nothing)
            Assert.Equal({"Ann"}, grid.Rows.Cast(Of DataGridViewRow)().Where(Function(row) row.Visible AndAlso Not row.IsNewRow).Select(Function(row) CStr(row.Cells("FirstName").Value)))
            ' Ann's too: no row of the list is left.
            grid.CurrentCell = grid("Delete", 0)
            form.GetType().GetMethod("DeleteCurrentRow", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, Nothing)
            Assert.Empty(grid.Rows.Cast(Of DataGridViewRow)().Where(Function(row) row.Visible AndAlso Not row.IsNewRow))
            form.GetType().GetMethod("SaveChanges", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, Nothing)
        End Using
        answer.Stop()
        Assert.Equal({"Are you sure you want to delete the selected notification row?", "Are you sure you want to delete the selected notification row?"}, shown)
        Assert.Equal(0, CInt(mServices.NewCentralHelper().ExecuteScalar("SELECT COUNT(*) FROM EBTNOTIFICATION")))
    End Sub

    <Fact>
    Public Sub TheDeveloperInformationNamesTheCentralDatabaseServer()
        ' As frmMain's developer information reads it: the server, its version and the central database (uspDBInfo1).
        Dim info = New DataSyncServicesMIMETOAgent().GetOnlineDBInfo()
        Assert.Equal("", If(info.LastErr, ""))
        Assert.Equal("WICCentral", info.DBName)
        Assert.Contains("ServerName: " & info.ServerName, info.FullInfo())
    End Sub

    <Fact>
    Public Sub TheFoodItemWizardsFirstStepHasItsButtonsInsideTheWindow()
        ' As Food Items > Add opens the wizard (U1): Mono scales step 1 by its font as it loads, and docked before
        ' that, its Back, Next and Cancel (anchored to the right) lay past the window's right edge.
        Using wizard As New WicRefUtil.frmFoodItemWizard(WIC.Windows.Common.FormModeTypeEnum.Add)
            wizard.Show()
            For Each name As String In {"btnPrevious", "btnNext", "btnCancel"}
                Dim button As System.Windows.Forms.Control = wizard.Controls.Find(name, True).Single()
                Assert.InRange(button.Right, 1, button.Parent.ClientSize.Width)
                Assert.Equal(wizard.ClientSize.Width, button.Parent.ClientSize.Width)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TheFoodItemWizardGoesBackToStep1AndOnToStep2Again()
        ' U1: Back on step 2, then Next. Under Mono a step taken out of the wizard's panel was made anew when added again and
        ' ran its Load again (step 2 added its limits to its lookup twice: 'An item with the same key has already been added').
        Using wizard As New WicRefUtil.frmFoodItemWizard(WIC.Windows.Common.FormModeTypeEnum.Add)
            wizard.Show()
            Dim step1 As WicRefUtil.frmFoodItemWizardStep1 = CType(WizardStep(wizard, "frm1"), WicRefUtil.frmFoodItemWizardStep1)
            step1.FoodItemInfo = NewCerealItem("Cereal, back and next")
            wizard.Page = 2
            Dim loads As Integer = 0
            AddHandler step1.Load, Sub() loads += 1
            wizard.Page = 1
            Assert.Equal(0, loads)
            wizard.Page = 2
            Assert.True(WizardStep(wizard, "frm2").Visible)
            Assert.False(step1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AFoodItemIsMadeWithThePurchaseSizeAddedInStep3sNewRow()
        ' U1: on step 3 a food distribution item chosen in the purchase sizes' new row, a quantity typed, Finish. Under Mono
        ' the plain grid added two blank rows for the one (Finish: 'A food distribution item is required for each purchase size.').
        Using wizard As New WicRefUtil.frmFoodItemWizard(WIC.Windows.Common.FormModeTypeEnum.Add)
            wizard.Show()
            CType(WizardStep(wizard, "frm1"), WicRefUtil.frmFoodItemWizardStep1).FoodItemInfo = NewCerealItem("Cereal, family box")
            wizard.Page = 2
            wizard.Page = 3
            Dim step3 As Form = WizardStep(wizard, "frm3")
            Dim grid As DataGridView = CType(step3.Controls.Find("dgvPurchaseSizes", True).Single(), DataGridView)
            grid.CurrentCell = grid("Distribution", grid.NewRowIndex)
            grid.CurrentCell.Value = 202
            grid.CurrentCell = grid("Quantity", 0)
            grid.CurrentCell.Value = 12D
            grid.CurrentCell = grid("Distribution", 0)
            Assert.Equal(1, CType(grid.DataSource, DataTable).Rows.Count)
            CType(step3.Controls.Find("btnFinish", True).Single(), Button).PerformClick()
        End Using
        Assert.Equal("202 12", mServices.NewCentralHelper().ExecuteScalar("SELECT DISTRIBUTIONITEMID || ' ' || QUANTITY FROM ITEMPURCHASESIZE WHERE FOODITEMID = (SELECT FOODITEMID FROM FOODITEM WHERE DESCRIPTION = 'Cereal, family box')"))
    End Sub

    Private Shared Function WizardStep(wizard As WicRefUtil.frmFoodItemWizard, name As String) As Form
        Return CType(wizard.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(wizard), Form)
    End Function

    ''' <summary>A new cereal item as step 1's Next gives it to the wizard: active, standard distribution, 16 ounces.</summary>
    Private Shared Function NewCerealItem(description As String) As WIC.FoodInstruments.FoodItemInfo
        Dim info As New WIC.FoodInstruments.FoodItemInfo
        With info.FoodItem
            .BaseFoodCategoryId = "2"
            .Description = description
            .IsActive = True
            .DistributionRuleCode = "1"
            .UnitOfMeasure = "OZ"
            .ContainerUnitOfMeasureQuantity = 16D
        End With
        Return info
    End Function

End Class
