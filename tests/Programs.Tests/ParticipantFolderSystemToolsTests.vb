''' <summary>
''' The Participant Folder opened at the state office of a state that uses local MIMETO servers sets its System Tools
''' menu (frmParticipantFolder.DisableSystemToolBarForMIMETO, from the load's worker) as the office builds it.
''' </summary>
Public Class ParticipantFolderSystemToolsTests

    <Fact>
    Public Sub AtTheStateOfficeTheFolderSetsItsSystemToolsWithoutIndexingPastTheMenu()
        Dim dir As String = System.IO.Path.GetDirectoryName(GetType(ParticipantFolderSystemToolsTests).Assembly.Location)
        ' Loads the program and the menu library from the test assembly's folder, so the types are
        ' reached by name through reflection.
        Dim folderType As Type = System.Reflection.Assembly.LoadFrom(System.IO.Path.Combine(dir, "ParticipantFolder.exe")).GetType("ParticipantFolder.frmParticipantFolder")
        Dim menuType As Type = System.Reflection.Assembly.LoadFrom(System.IO.Path.Combine(dir, "WIC.Windows.Participant.dll")).GetType("WIC.Windows.Participant.ContextMenu")
        Dim flags As System.Reflection.BindingFlags = System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Public
        ' ApplicationMode is shared state; it is saved here, set to StateOffice, and restored in
        ' Finally so later tests see the old mode.
        Dim mode As WIC.Common.Utilities.ApplicationModeType = WIC.Common.Utilities.ApplicationMode
        WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.StateOffice
        Try
            ' The form's settings come from ParticipantFolder.exe.config, which the runner lacks: the menu items the method sets stand alone.
            Dim folder As System.Windows.Forms.Form = CType(System.Runtime.Serialization.FormatterServices.GetUninitializedObject(folderType), System.Windows.Forms.Form)
            ' The uninitialized form has none of its designer items, so each menu item and toolbar
            ' button the method touches is set through its property first.
            For Each item As String In {"miClearOnsiteList", "miChangePassword", "miUnlockLockedHousehold", "miScanDocument", "miWaitingList", "miWorkWithAnotherHouseholdMember"}
                folderType.GetProperty(item, flags).SetValue(folder, New System.Windows.Forms.MenuItem(item))
            Next
            folderType.GetProperty("tbbWaitingList", flags).SetValue(folder, New System.Windows.Forms.ToolBarButton())
            folderType.GetProperty("tbbSystemTools", flags).SetValue(folder, New System.Windows.Forms.ToolBarButton())
            ' As the form's load builds it: the office's System Tools and the two offline-clinic colour items.
            Dim tools As System.Windows.Forms.Menu = CType(Activator.CreateInstance(menuType, {[Enum].Parse(menuType.GetNestedType("WicMenuTypeEnum"), "SystemTools"), Nothing}), System.Windows.Forms.Menu)
            tools.MenuItems.Add(New System.Windows.Forms.MenuItem("Select Background Color"))
            tools.MenuItems.Add(New System.Windows.Forms.MenuItem("Reset Background Color"))
            CType(folderType.GetProperty("tbbSystemTools", flags).GetValue(folder), System.Windows.Forms.ToolBarButton).DropDownMenu = CType(tools, System.Windows.Forms.ContextMenu)

            ' Invoked with False, the value the state office load passes, in place of the load's
            ' worker call.
            folderType.GetMethod("DisableSystemToolBarForMIMETO", flags).Invoke(folder, {False})

            ' After the call, Change Password and Select Default Printers must lead the menu, and
            ' the form's own Change Password item must be disabled.
            Assert.Equal({"Change &Password", "Select &Default Printers"}, tools.MenuItems.Cast(Of System.Windows.Forms.MenuItem)().Take(2).Select(Function(m) m.Text))
            Assert.False(CType(folderType.GetProperty("miChangePassword", flags).GetValue(folder), System.Windows.Forms.MenuItem).Enabled)
        Finally
            WIC.Common.Utilities.ApplicationMode = mode
        End Try
    End Sub

    <Fact>
    Public Sub StaffWhoOnlyReadItemIssuanceAreToldTheyMayNotIssueItems()
        ' Breastfeeding > Issue Items in Ana's folder (frmParticipantFolder.IssueBreastfeedingItems) by staff whose role
        ' reads breastfeeding item issuance only: a message, and no issuance window.
        Dim dir As String = System.IO.Path.GetDirectoryName(GetType(ParticipantFolderSystemToolsTests).Assembly.Location)
        ' The flags here leave out Public; the public IssueBreastfeedingItems is found below by
        ' GetMethod's default lookup.
        Dim folderType As Type = System.Reflection.Assembly.LoadFrom(System.IO.Path.Combine(dir, "ParticipantFolder.exe")).GetType("ParticipantFolder.frmParticipantFolder")
        Dim flags As System.Reflection.BindingFlags = System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic
        ' Only the fields the issuance method reads are filled on the uninitialized form: its
        ' resource manager and Ana as the participant.
        Dim folder As Object = System.Runtime.Serialization.FormatterServices.GetUninitializedObject(folderType)
        folderType.GetField("mResourceManager", flags).SetValue(folder, New WIC.Common.ResourceManager())
        Dim ana As New WIC.Participant.Participant
        ana.StateWicId = "00000101"
        ana.Member = New WIC.Participant.Member
        ana.Member.FirstName = "Ana" : ana.Member.MiddleInitial = "M" : ana.Member.LastName = "Rivera"
        folderType.GetField("mParticipant", flags).SetValue(folder, ana)
        Dim run As ProgramRun = ProgramRun.Run(
            Sub()
                ' The staff member's only permission is ReadAccess on IssueBreastfeedingItems, at
                ' a blank location, so issuing must be refused.
                Dim role As New WIC.Security.Role("Reads item issuance")
                role.FeaturePermissionListItems.Add(New WIC.Security.FeaturePermissionListItem(WIC.Security.AccessLevelTypeEnum.ReadAccess, WIC.Security.FeatureTypeEnum.IssueBreastfeedingItems))
                Dim roles As New WIC.Security.Roles
                roles.Add(role)
                Dim user As WIC.Security.IUser = WIC.Security.UserFactory.Create()
                user.UserId = "clinic1"
                WIC.Shared.Security.ApplicationManager.CurrentStaffMember = WIC.Security.StaffMemberFactory.Create(user, roles, New WIC.Security.Location)
                folderType.GetMethod("IssueBreastfeedingItems").Invoke(folder, Nothing)
            End Sub)

        ' A single message box and no window show the refusal came as a message, without opening
        ' the issuance window.
        Assert.Null(run.Exception)
        Assert.Single(run.Messages)
        Assert.Empty(run.Windows)
    End Sub

End Class
