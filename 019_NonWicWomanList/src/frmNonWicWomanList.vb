' The form searches WIC outreach women and their infant details by exactly one of three criteria:
' outreach ID, infant date of birth, or demographic fields. Matches are shown one row per item in
' a details list view. The radio buttons enable one criterion group and clear the others' fields.
' The Search button runs Verify, which throws a FormVerificationException holding every failed
' rule, and only then Search, which calls the matching service agent overload and fills the list.
' The current result set lives in mNonWicWomanInfantListItems, which add and edit update in place
' before redrawing. The selection handler stores the chosen row and ID, which delete, issuance and
' history then read.
Imports Infragistics.Win
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Imports WIC
Imports WIC.Common
Imports WIC.Inventory
Imports WIC.NonWicApp
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports WIC.Shared.DefaultSettings
Imports WIC.Shared.Settings
Imports WIC.LocalCache
Imports WIC.Windows.Breastfeeding
Imports WIC.Windows.Common
Imports WIC.Security
Imports WIC.Utilities

Public Class frmNonWicWomanList
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    'Form to display list of WIC Outreach woman and infant information.
    Private mResourceManager As New WIC.Common.ResourceManager

    ''' <summary>
    ''' These headings set the column order built in SetupNonWicWomanList. Delete, issuance and
    ''' history read columns 0, 1 and 2 back by position as ID, last name and first name, so
    ''' reordering the columns changes what those menu items read.
    ''' </summary>
    Private Const NonWicIdHeading As String = "WIC Outreach ID"
    Private Const LastNameHeading As String = "Last Name"
    Private Const FirstNameHeading As String = "First Name"
    Private Const MIHeading As String = "MI"
    Private Const AddressHeading As String = "Address"
    Private Const CityHeading As String = "City"
    Private Const StateHeading As String = "State"
    Private Const ZipHeading As String = "ZIP"
    Private Const TelephoneHeading As String = "Telephone"
    Private Const InfantDOBHeading As String = "Infant's DOB"
    Private Const InfantLastNameHeading As String = "Infant's Last Name"
    Private Const InfantFirstNameHeading As String = "Infant's First Name"
    Private Const InfantMIHeading As String = "Infant's Middle Initial"
    Private Const IssueBreastfeedingItemsMessage As String = "issue breastfeeding items."
    Private Const CreateNewNonWicWomanMessage As String = "create a new WIC outreach woman."
    Private Const ModifyNonWicWomanMessage As String = "modify a new WIC outreach woman."
    Private Const DeleteNewNonWicWomanMessage As String = "delete a new WIC outreach woman."

    ''' <summary>
    ''' Parsed from the first column of the selected row. The selection handler does not reset it
    ''' when nothing is selected; instead it disables the menu items that read it.
    ''' </summary>
    Private mSelectedWomanId As Integer

    ''' <summary>
    ''' The selected row, kept so the name and ID columns can be read back for confirmation and
    ''' dialog titles.
    ''' </summary>
    Private mSelectedListViewItem As ListViewItem

    ''' <summary>
    ''' The result set behind the list view. Each Search replaces it, add and edit change it in
    ''' place, and Clear empties it.
    ''' </summary>
    Private mNonWicWomanInfantListItems As New NonWicWomanInfantListItems

    ''' <summary>
    ''' Passed to ClearSearchConditions to name the criterion whose fields are kept.
    ''' </summary>
    Private Enum SearchByTypeEnum
        NonWicId
        InfantDateOfBirth
        Demographics
    End Enum

    'Issue # 1777; Mark the user profile as a class level variable; therefore, no need to get the  
    'user profile every time one needs to get values like Password, UserID etc. 
    Private Shared mUserProfile As New WIC.Security.UserProfile


    ''' <summary>
    ''' All UI setup, including list columns, state list and help, happens once here.
    ''' </summary>
    Private Sub frmNonWicWomanList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetupUserInterface()

    End Sub

    Private Sub miExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Only letters, apostrophe, period, comma, hyphen, space and backspace pass through; the empty
    ''' Case branches leave e.Handled False. Any other typed character sets Handled, so it never
    ''' reaches the box. For example, "O'Neil-Smith" can be typed, while "3" or "@" is dropped.
    ''' </summary>
    Private Sub ControlKeyStokesForNameAndCity(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCity.KeyPress, txtFirstName.KeyPress, txtLastName.KeyPress

        Select Case e.KeyChar

            Case "'"c, "."c, ","c, "-"c, ControlChars.Back, " "c

            Case "A"c To "Z"c

            Case "a"c To "z"c

            Case Else

                e.Handled = True

        End Select

    End Sub

    ''' <summary>
    ''' Address input also allows digits, slash and hash on top of the name characters. For example,
    ''' "12 Main St. #4/B" is accepted, while "$" or "_" is dropped.
    ''' </summary>
    Private Sub ControlKeyStrokeForAddress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress.KeyPress

        Select Case e.KeyChar

            Case "'"c, "."c, ","c, "-"c, "/"c, "#"c, ControlChars.Back, " "c

            Case "A"c To "Z"c

            Case "a"c To "z"c

            Case "0"c To "9"c

            Case Else

                e.Handled = True

        End Select

    End Sub

    ''' <summary>
    ''' A middle initial may only be a letter or backspace; a period or space is rejected.
    ''' </summary>
    Private Sub ControlKeyStrokeForMiddleInitial(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMiddleInitial.KeyPress

        Select Case e.KeyChar

            Case ControlChars.Back

            Case "A"c To "Z"c

            Case "a"c To "z"c

            Case Else

                e.Handled = True

        End Select

    End Sub

    ''' <summary>
    ''' Dispatch is by position in the Buttons collection, not by button object. Inserting or
    ''' reordering buttons ahead of positions 2, 4 and 5 changes which action each click runs, and
    ''' any other position does nothing.
    ''' </summary>
    Private Sub tlbNonWomanList_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbNonWomanList.ButtonClick

        'Issue 1777, modified to check the particular toolbar button since a new button has been added so the indexes for subsequent toolbar buttons have changed
        Select Case tlbNonWomanList.Buttons.IndexOf(e.Button)

            Case 2
                Me.Close()

            Case 4
                AddNonWicWoman(sender, e)

            Case 5
                EditNonWicWoman(sender, e)

        End Select

    End Sub

    ''' <summary>
    ''' Verify throws before Search runs when the criteria are invalid, so no service call is made.
    ''' The error title strips the menu accelerator, e.g. "&amp;Search" becomes "Search". The
    ''' Finally block restores the cursor whether or not validation or the search failed.
    ''' </summary>
    Private Sub butSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSearch.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Me.Verify()

            Me.Search(True)

        Catch ex As Exception

            Me.HandleException(ex, Me.Text + " - " + Me.butSearch.Text.Replace("&", ""))

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' The ID comes from the row's text, which PopulateNonWicWomanList fills with CStr of
    ''' NonWicWomanId, so Convert.ToInt32 parses it back. The same five commands are enabled or
    ''' disabled together, keyed only on whether any row is selected. Search also calls this handler
    ''' with Nothing arguments to disable them when a search finds no rows.
    ''' </summary>
    Private Sub lvNonWicWomanList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvNonWicWomanList.SelectedIndexChanged

        Try

            If Me.lvNonWicWomanList.SelectedItems.Count > 0 Then

                mSelectedWomanId = Convert.ToInt32(Me.lvNonWicWomanList.SelectedItems(0).Text)

                mSelectedListViewItem = Me.lvNonWicWomanList.SelectedItems.Item(0)

                Me.tbbOpenNonWicWomanFolder.Enabled = True
                Me.miEditNonWicWoman.Enabled = True
                Me.miDeleteNonWicWoman.Enabled = True
                Me.miIssueBreatfeedingItems.Enabled = True
                Me.miBreastpumpIssuanceHistory.Enabled = True

            Else
                Me.tbbOpenNonWicWomanFolder.Enabled = False
                Me.miEditNonWicWoman.Enabled = False
                Me.miDeleteNonWicWoman.Enabled = False
                Me.miIssueBreatfeedingItems.Enabled = False
                Me.miBreastpumpIssuanceHistory.Enabled = False

            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        End Try

    End Sub


    ''' <summary>
    ''' Both the cached results and the visible rows are emptied so a later add or edit does not
    ''' redraw old matches. State is reset to the profile's state code, not blanked. Focus goes to
    ''' the first field of whichever criterion is active.
    ''' </summary>
    Private Sub butClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butClear.Click

        Try

            mNonWicWomanInfantListItems.Clear()
            lvNonWicWomanList.Items.Clear()

            Me.umeNonWicId.Text = String.Empty

            Me.uccInfantDOB.Value = String.Empty

            Me.txtFirstName.Text = String.Empty

            Me.txtLastName.Text = String.Empty

            Me.txtMiddleInitial.Text = String.Empty

            Me.umeTelephone.Text = String.Empty

            Me.txtAddress.Text = String.Empty

            Me.txtCity.Text = String.Empty

            Me.cboState.SelectedValue = GetStateProfile.StateCode

            Me.umeZipCode.Text = String.Empty

            If Me.radDemographics.Checked Then

                txtLastName.Focus()

            ElseIf Me.radInfantDOB.Checked Then

                uccInfantDOB.Focus()

            Else

                umeNonWicId.Focus()

            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        End Try

    End Sub


    ''' <summary>
    ''' Either FullAccess or UpdateCapability on OtherBPI allows adding. Or evaluates both
    ''' permission calls. Without either, a 5109 message is built with "add" and shown instead of
    ''' the dialog.
    ''' </summary>
    Private Sub AddNonWicWoman(ByVal sender As Object, ByVal e As System.EventArgs) Handles miAddNonWicWoman.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.FullAccess, FeatureTypeEnum.OtherBPI) Or ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UpdateCapability, FeatureTypeEnum.OtherBPI) Then

                AddNonWicWoman()

            Else

                MsgBox(ResourceManager.GetString(5109D, "add", "WIC Outreach Woman"), MsgBoxStyle.Exclamation, Text)

            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try


    End Sub

    ''' <summary>
    ''' Only UpdateCapability on OtherBPI is checked here; FullAccess alone is not tested as it is
    ''' for adding. The ID passed is the one last stored by the selection handler.
    ''' </summary>
    Private Sub EditNonWicWoman(ByVal sender As Object, ByVal e As System.EventArgs) Handles miEditNonWicWoman.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UpdateCapability, FeatureTypeEnum.OtherBPI) Then

                EditNonWicWoman(mSelectedWomanId)

            Else

                MsgBox(ResourceManager.GetString(5109D, "edit", "WIC Outreach Woman"), MsgBoxStyle.Exclamation, Text)

            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Builds the clinics the user may switch to. All service sites are read from the local
    ''' reference cache, and a site is kept only when both its ServiceSiteId and AgencyId match one
    ''' of the user's clinic locations. If the user confirms a different clinic, the location is
    ''' updated, the thread principal is rebuilt, permissions are reloaded for the new agency and
    ''' clinic pair, and UpdateClinicInfo runs. Choosing the current clinic again, or cancelling,
    ''' changes nothing.
    ''' </summary>
    Private Sub miSelectClinic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSelectClinic.Click, miSelectClinicSubMenu.Click

        Dim appManager As New WIC.Shared.Security.ApplicationManager()

        Dim authenticationManager As WIC.Shared.Security.AuthenticationManager

        Dim frmChangeClinic As New WIC.Windows.Common.frmChangeClinic

        Dim objLocation As WIC.Security.Location

        Dim systemManager As New SystemManager

        authenticationManager = New WIC.Shared.Security.AuthenticationManager

        Try

            frmChangeClinic.ServiceSiteID = ApplicationManager.CurrentStaffMember.Location.ClinicId

            Dim referenceData As New WIC.LocalCache.LocalReferenceData

            Dim serviceSites As New WIC.Utilities.ServiceSites

            ' Fills serviceSites with every cached service site row through the mapping; the loop
            ' below narrows it.
            referenceData.GetData(LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, serviceSites, Nothing, False)

            Dim serviceSitesForAgencyID As New ServiceSites

            Dim objLocations As WIC.Security.Locations = appManager.GetClinicLocations(authenticationManager.Locations, "")

            For Each clinicLocation As WIC.Security.Location In objLocations

                For Each objServiceSite As ServiceSite In serviceSites

                    'Getting SiteInformation by ClinicID and AgencyID 
                    If clinicLocation.ClinicId = objServiceSite.ServiceSiteId And clinicLocation.AgencyId = objServiceSite.AgencyId Then

                        serviceSitesForAgencyID.Add(objServiceSite)

                    End If

                Next

            Next

            frmChangeClinic.ServiceSites = serviceSitesForAgencyID

            If frmChangeClinic.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                objLocation = CType(ApplicationManager.CurrentStaffMember.Location, WIC.Security.Location)

                ' Skips all the principal and permission reloading when the chosen clinic is the
                ' current one.
                If objLocation.ClinicId <> frmChangeClinic.ServiceSiteID Then

                    objLocation.ClinicId = frmChangeClinic.ServiceSiteID

                    ApplicationManager.CurrentStaffMember.SetLocation(objLocation)

                    Dim objStaffMemberFactory As New WIC.Security.StaffMemberFactory()

                    System.Threading.Thread.CurrentPrincipal = WIC.Security.StaffMemberFactory.Create(authenticationManager.CurrentUser)

                    appManager.GetUserPermissions(objLocation.AgencyId, frmChangeClinic.ServiceSiteID)

                    UpdateClinicInfo(frmChangeClinic.ServiceSiteID)

                End If

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            ' These assignments only drop the local references; nothing here disposes the dialog
            ' or managers.
            If Not appManager Is Nothing Then
                appManager = Nothing
            End If


            If Not frmChangeClinic Is Nothing Then
                frmChangeClinic = Nothing
            End If

            If Not systemManager Is Nothing Then
                systemManager = Nothing
            End If

            If Not authenticationManager Is Nothing Then
                authenticationManager = Nothing
            End If


        End Try
    End Sub

    ''' <summary>
    ''' The permission is checked before the confirmation prompt, so a user without rights never
    ''' sees it. The prompt names the person through GetFullName using the last name, first name and
    ''' ID columns of the stored row. Button2 makes No the default. After a Yes, Search(False)
    ''' reruns the current criteria to refresh the list without showing the "no matches" message
    ''' when the list becomes empty.
    ''' </summary>
    Private Sub DeleteNonWicWoman(ByVal sender As Object, ByVal e As System.EventArgs) Handles miDeleteNonWicWoman.Click

        Try

            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UpdateCapability, FeatureTypeEnum.OtherBPI) Then

                MsgBox(ResourceManager.GetString(5109D, "delete", "WIC Outreach Woman"), MsgBoxStyle.Exclamation, Text)

                Exit Sub

            End If

            Dim lastName As String = mSelectedListViewItem.SubItems(1).Text
            Dim firstName As String = mSelectedListViewItem.SubItems(2).Text
            Dim nonWicId As String = mSelectedListViewItem.SubItems(0).Text

            If MessageBox.Show(mResourceManager.GetString(10570D).Replace("{Name}", GetFullName(lastName, firstName, nonWicId)), Me.miDeleteNonWicWoman.Text.Replace("&", ""), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then

                DeleteNonWicWoman(mSelectedWomanId)

                Search(False)

            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.miDeleteNonWicWoman.Text.Replace("&", ""))

        End Try

    End Sub


    Private Sub miReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miReports.Click, miReportsSubMenu.Click

        MessageBox.Show("Reports have not been defined.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)

    End Sub

    ''' <summary>
    ''' The dialog starts with the current user's ID and password. On OK, the user record is fetched
    ''' again from the security service and deserialized, and the new password is applied both to
    ''' that record and to the shared mUserProfile. The profile is serialized and sent to
    ''' SaveUserPassword. Only then are the current user and thread principal replaced, and the
    ''' service credentials are reset last. If any step throws, the steps after it do not run.
    ''' </summary>
    Private Sub miChangePassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miChangePasswordSubMenu.Click, miChangePassword.Click

        Dim authenticationManager As New WIC.Shared.Security.AuthenticationManager
        Dim frmSetPassword As New WIC.Windows.Common.frmSetPassword

        Dim userId As String = authenticationManager.CurrentUser.UserId
        Dim user As New WIC.Security.User
        Dim translator As New Translator

        Dim updatedExternalString As String = String.Empty

        Try

            frmSetPassword.UserId = userId

            frmSetPassword.Password = authenticationManager.CurrentUser.Password

            'Check the result returned by the form
            If frmSetPassword.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                'Refetch the current user's baseline data from the database
                Dim FromDatabase As String = WIC.ServiceAgents.ServiceInstance.SecurityServices.GetUser(authenticationManager.CurrentUser.UserId)
                translator.fromXML(FromDatabase, CObj(user))

                'New password was saved to the database.
                'Update the object locally.
                user.Password = frmSetPassword.Password

                'Issue # 1777; Update the password store in the user profile.
                'Call the security web service to update the new password and reset the user credential
                mUserProfile.Password = frmSetPassword.Password

                ' A fresh Translator is created for serializing, separate from the one used to
                ' read the user.
                translator = New Translator
                translator.toXML(mUserProfile, updatedExternalString)
                WIC.ServiceAgents.ServiceInstance.SecurityServices.SaveUserPassword(updatedExternalString)

                authenticationManager.CurrentUser = user
                System.Threading.Thread.CurrentPrincipal = WIC.Security.StaffMemberFactory.Create(user)
                WIC.ServiceAgents.ServiceInstance.ResetSecurityCredentials()

            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.miChangePassword.Text)

        Finally

            frmSetPassword = Nothing

        End Try

    End Sub


    ''' <summary>
    ''' Printer settings are loaded and saved per user ID. The stored settings change only when the
    ''' dialog returns OK.
    ''' </summary>
    Private Sub miSetDefaultPrinter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSetDefaultPrinter.Click, miSetDefaultPrintersSubMenu.Click

        Dim frmSetDefaultPrinter As New WIC.Windows.Common.frmDefaultPrinters
        Dim authenticationManager As New WIC.Shared.Security.AuthenticationManager
        Dim settingsManager As New WIC.Shared.Settings.SettingsManager

        Try

            Dim userSettings As WIC.Shared.Settings.UserSettings = settingsManager.GetSettings(authenticationManager.CurrentUser.UserId)

            frmSetDefaultPrinter.PrinterSettings = userSettings.DefaultSettings.PrinterSettings

            If frmSetDefaultPrinter.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                userSettings.DefaultSettings.PrinterSettings = frmSetDefaultPrinter.PrinterSettings

                settingsManager.SaveSettings(userSettings)

            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.miSetDefaultPrinter.Text)

        Finally

            frmSetDefaultPrinter = Nothing
            settingsManager = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Needs UpdateCapability on OtherBPIIssuance. The issuance dialog gets the selected woman's
    ''' ID, a display name from the stored row, and the NonWicWoman mode.
    ''' </summary>
    Private Sub miIssueBreatfeedingItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miIssueBreatfeedingItems.Click

        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UpdateCapability, FeatureTypeEnum.OtherBPIIssuance) Then

                Dim frmIssuance As New frmIssuance

                Dim lastName As String = mSelectedListViewItem.SubItems(1).Text
                Dim firstname As String = mSelectedListViewItem.SubItems(2).Text
                Dim nonwicId As String = mSelectedListViewItem.SubItems(0).Text
                Dim fullName As String = GetFullName(lastName, firstname, nonwicId)

                frmIssuance.NonWicWomanId = mSelectedWomanId
                frmIssuance.FullName = fullName
                frmIssuance.Mode = IssuanceTypeEnum.NonWicWoman

                frmIssuance.ShowDialog()

            Else

                MsgBox(ResourceManager.GetString(5109D, "issue", "Breastfeeding Items"), MsgBoxStyle.Exclamation, Text)

            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.miIssueBreatfeedingItems.Text)

        End Try

    End Sub

    ''' <summary>
    ''' Enter in the date box runs the same validation and search as the Search button.
    ''' </summary>
    Private Sub uccInfantDOB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccInfantDOB.KeyDown

        If e.KeyCode = Keys.Enter Then

            butSearch_Click(sender, e)

        End If

    End Sub


    ''' <summary>
    ''' Needs only ReadOnly access on OtherBPIIssuanceHistory. The history dialog receives the same
    ''' ID, name and mode that issuance uses.
    ''' </summary>
    Private Sub miBreastpumpIssuanceHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miBreastpumpIssuanceHistory.Click

        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.OtherBPIIssuanceHistory) Then

                Dim lastName As String = mSelectedListViewItem.SubItems(1).Text
                Dim firstname As String = mSelectedListViewItem.SubItems(2).Text
                Dim nonwicId As String = mSelectedListViewItem.SubItems(0).Text

                Dim fullName As String = GetFullName(lastName, firstname, nonwicId)

                Dim frmIssuanceHistory As New frmIssuanceHistory

                frmIssuanceHistory.Mode = IssuanceTypeEnum.NonWicWoman
                frmIssuanceHistory.NonWicWomanId = mSelectedWomanId
                frmIssuanceHistory.FullName = fullName
                frmIssuanceHistory.ShowDialog()

            Else

                MsgBox(ResourceManager.GetString(5109D, "view", "Breastpump Issuance History"), MsgBoxStyle.Exclamation, Text)

            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.miBreastpumpIssuanceHistory.Text)

        End Try

    End Sub


    ''' <summary>
    ''' When the box is empty on entry, the clinic's area code is prefilled and the caret is placed
    ''' at offset 4 of the masked text with no selection. A box that already holds digits is left as
    ''' is.
    ''' </summary>
    Private Sub umeTelephone_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeTelephone.GotFocus

        Try

            If Me.umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length = 0 Then

                Me.umeTelephone.Text = NonWicWomanList.Clinic.Areacode

                Me.umeTelephone.SelectionStart = 4

                Me.umeTelephone.SelectionLength = 0

            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        End Try

    End Sub

    Private Sub umeTelephone_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeTelephone.LostFocus

        Try

            ' Clears the number when the raw digits equal only the prefilled area code, or when
            ' they are 4 to 9 digits long. For example, "5551234" (7 digits) is cleared, and a
            ' full 10-digit number is kept. A value of 3 digits or fewer that is not the area code
            ' is also kept.
            If Me.umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim = NonWicWomanList.Clinic.Areacode Or (Me.umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length > 3 And Me.umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length < 10) Then

                Me.umeTelephone.Text = String.Empty

            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        End Try

    End Sub

    ''' <summary>
    ''' Simulating F1 lets the help provider configured in SetupUserInterface handle the request as
    ''' if the key had been pressed.
    ''' </summary>
    Private Sub miHelpOnScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miHelpOnScreen.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            SendKeys.Send("{F1}")

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Opens the help file set in SetupUserInterface without naming a topic.
    ''' </summary>
    Private Sub miOtherBreastpumpIssuanceHelpTopics_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miOtherBreastpumpIssuanceHelpTopics.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            System.Windows.Forms.Help.ShowHelp(Me, hpNonWicWomanList.HelpNamespace)

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub miAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miAbout.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim frmAbout As New WIC.Windows.Common.frmAbout

            frmAbout.ShowDialog()

            frmAbout = Nothing

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' The state combo gets its own BindingContext, so its current position is tracked apart from
    ''' any other control bound to the same list. ExternalID serves as both display text and value,
    ''' so SelectedValue can be set directly to the profile's state code. The list columns must
    ''' exist before any search fills rows, and help keyword 34000 is tied to the form as a topic
    ''' ID.
    ''' </summary>
    Private Sub SetupUserInterface()

        GetImagesForToolbar()

        Me.txtFirstName.Focus()

        Me.cboState.BindingContext = New BindingContext

        Me.cboState.DataSource = GetStates()
        Me.cboState.DisplayMember = "ExternalID"
        Me.cboState.ValueMember = "ExternalID"
        Me.cboState.SelectedValue = GetStateProfile.StateCode

        SetupNonWicWomanList()

        Me.hpNonWicWomanList.HelpNamespace = HelpConstants.HelpFile
        Me.hpNonWicWomanList.SetHelpKeyword(Me, "34000")
        Me.hpNonWicWomanList.SetHelpNavigator(Me, HelpNavigator.TopicId)

    End Sub

    ''' <summary>
    ''' The order of the Add calls sets each image's index in ilToolbar. Any failure is rethrown to
    ''' SetupUserInterface and so to Load.
    ''' </summary>
    Private Sub GetImagesForToolbar()

        Try

            With Me.ilToolbar.Images

                .Add(mResourceManager.GetImage(9D))
                .Add(mResourceManager.GetImage(11D))
                .Add(mResourceManager.GetImage(6D))
                .Add(mResourceManager.GetImage(12D))
                .Add(mResourceManager.GetImage(8D))

            End With

        Catch ex As Exception

            Throw ex

        End Try

    End Sub


    ''' <summary>
    ''' Creates 13 columns. Their order must match the order in which PopulateNonWicWomanList adds
    ''' subitems, because each value is placed by position.
    ''' </summary>
    Private Sub SetupNonWicWomanList()

        Me.lvNonWicWomanList.View = View.Details

        Me.lvNonWicWomanList.Columns.Clear()

        Dim ch As ColumnHeader

        ch = New ColumnHeader
        ch.Text = Me.NonWicIdHeading
        ch.Width = 80
        Me.lvNonWicWomanList.Columns.Add(ch)

        ch = New ColumnHeader
        ch.Text = Me.LastNameHeading
        ch.Width = 100
        Me.lvNonWicWomanList.Columns.Add(ch)

        ch = New ColumnHeader
        ch.Text = Me.FirstNameHeading
        ch.Width = 100
        Me.lvNonWicWomanList.Columns.Add(ch)

        ch = New ColumnHeader
        ch.Text = Me.MIHeading
        ch.Width = 30
        Me.lvNonWicWomanList.Columns.Add(ch)

        ch = New ColumnHeader
        ch.Text = Me.AddressHeading
        ch.Width = 100
        Me.lvNonWicWomanList.Columns.Add(ch)

        ch = New ColumnHeader
        ch.Text = Me.CityHeading
        ch.Width = 100
        Me.lvNonWicWomanList.Columns.Add(ch)

        ch = New ColumnHeader
        ch.Text = Me.StateHeading
        ch.Width = 50
        Me.lvNonWicWomanList.Columns.Add(ch)

        ch = New ColumnHeader
        ch.Text = Me.ZipHeading
        ch.Width = 80
        Me.lvNonWicWomanList.Columns.Add(ch)

        ch = New ColumnHeader
        ch.Text = Me.TelephoneHeading
        ch.Width = 80
        Me.lvNonWicWomanList.Columns.Add(ch)

        ch = New ColumnHeader
        ch.Text = Me.InfantDOBHeading
        ch.Width = 120
        Me.lvNonWicWomanList.Columns.Add(ch)

        ch = New ColumnHeader
        ch.Text = Me.InfantLastNameHeading
        ch.Width = 120
        Me.lvNonWicWomanList.Columns.Add(ch)

        ch = New ColumnHeader
        ch.Text = Me.InfantFirstNameHeading
        ch.Width = 120
        Me.lvNonWicWomanList.Columns.Add(ch)

        ch = New ColumnHeader
        ch.Text = Me.InfantMIHeading
        ch.Width = 120
        Me.lvNonWicWomanList.Columns.Add(ch)

    End Sub

    ''' <summary>
    ''' Rows are rebuilt from scratch between BeginUpdate and EndUpdate so the view redraws once.
    ''' Each item gives one row: the ID as the row text, then 12 subitems.
    ''' </summary>
    Private Sub PopulateNonWicWomanList(ByVal nonWicWomanInfantListItems As NonWicWomanInfantListItems)

        Me.lvNonWicWomanList.BeginUpdate()

        Me.lvNonWicWomanList.Items.Clear()

        Dim lvItem As ListViewItem

        For Each nonWicWomanInfantListItem As NonWicWomanInfantListItem In nonWicWomanInfantListItems

            lvItem = New ListViewItem

            lvItem.Text = CStr(nonWicWomanInfantListItem.NonWicWomanId)

            lvItem.SubItems.Add(nonWicWomanInfantListItem.LastName)

            lvItem.SubItems.Add(nonWicWomanInfantListItem.FirstName)

            lvItem.SubItems.Add(nonWicWomanInfantListItem.MiddleInitial)

            lvItem.SubItems.Add(nonWicWomanInfantListItem.Address)

            lvItem.SubItems.Add(nonWicWomanInfantListItem.City)

            lvItem.SubItems.Add(nonWicWomanInfantListItem.State)

            lvItem.SubItems.Add(nonWicWomanInfantListItem.ZipCodeFormatted)

            lvItem.SubItems.Add(nonWicWomanInfantListItem.TelephoneFormatted)

            ' Date.MinValue marks an item with no infant date, and it shows as a blank cell.
            If nonWicWomanInfantListItem.InfantDOB = Date.MinValue Then

                lvItem.SubItems.Add(String.Empty)

            Else

                lvItem.SubItems.Add(CStr(nonWicWomanInfantListItem.InfantDOB))

            End If

            lvItem.SubItems.Add(nonWicWomanInfantListItem.InfantLastName)

            lvItem.SubItems.Add(nonWicWomanInfantListItem.InfantFirstName)

            lvItem.SubItems.Add(nonWicWomanInfantListItem.InfantMiddleInitial)

            Me.lvNonWicWomanList.Items.Add(lvItem)

        Next

        ' Needs at least one row: Search only calls this method when the count is above zero, and
        ' add has just appended an item. Selecting the first row fires the selection handler,
        ' which stores its ID and enables the commands.
        Me.lvNonWicWomanList.Items(0).Selected = True

        Me.lvNonWicWomanList.EndUpdate()

        Me.lvNonWicWomanList.Focus()

    End Sub
    ''' <summary>
    ''' Only the checked criterion is validated. Every failure is gathered into one Rules list, and
    ''' a single FormVerificationException is thrown at the end; the halo is cleared first. The
    ''' control Tag values passed with each rule identify the control that failed.
    ''' </summary>
    Private Sub Verify()

        Dim objRules As New Rules()

        ClearHalo()

        If Me.radNonWicId.Checked Then

            If Me.umeNonWicId.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim() = String.Empty Then

                objRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024D).Replace("{Control Label}", Me.radNonWicId.Text), "", CType(Me.umeNonWicId.Tag, String))

            End If

        End If

        If Me.radInfantDOB.Checked Then

            ' Date checks run in order: empty, then not a date, then later than today. Only the
            ' first failing check is reported.
            If uccInfantDOB.Value.ToString().Trim() = String.Empty Then

                objRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024D).Replace("{Control Label}", Me.radInfantDOB.Text), "", CType(Me.uccInfantDOB.Tag, String))

            ElseIf Not IsDate(Me.uccInfantDOB.Value) Then

                objRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10004D), "", "")

            ElseIf Convert.ToDateTime(Me.uccInfantDOB.Value) > Now.Date() Then

                objRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10126D), "", CType(Me.uccInfantDOB.Tag, String))

            End If

        End If

        If Me.radDemographics.Checked Then

            ' For demographics, at least one text field must be filled or a state must be
            ' selected. When that holds, the raw ZIP length must be 0, 5 or 9. For example,
            ' "12345" and "123456789" pass, while "1234" or "1234567" raise the ZIP error.
            If Me.txtLastName.Text.Trim = String.Empty And Me.txtFirstName.Text.Trim = String.Empty And Me.txtMiddleInitial.Text.Trim = String.Empty And Me.umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim() = String.Empty And Me.txtAddress.Text.Trim = String.Empty And Me.cboState.SelectedIndex = -1 And Me.txtCity.Text.Trim = String.Empty And Me.umeZipCode.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim = String.Empty Then

                objRules.Add(Rule.LevelTypeEnum.Error, "An entry is required for at least one of Demographics fields to perform a search.", "", CType(Me.grpDemographics.Tag, String))

            ElseIf (Me.umeZipCode.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 5 And Me.umeZipCode.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 9) Or (Me.umeZipCode.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 And Me.umeZipCode.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 5) Then

                objRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10548D), "", CType(Me.umeZipCode.Tag, String))

            End If

        End If


        If objRules.Count > 0 Then

            Throw New FormVerificationException(objRules)

        End If

    End Sub

    ''' <summary>
    ''' The dialog opens in Add mode with the clinic area code. On OK, the object returned by
    ''' SaveNonWicWomanInfantInfo, not the dialog's object, is added to the cached results, and the
    ''' whole list is redrawn from them. Cancelling leaves the list unchanged.
    ''' </summary>
    Private Sub AddNonWicWoman()

        Dim nonWicWomanInfantInfo As New NonWicWomanInfantInfo
        Dim frmNonWicWoman As New frmNonWicWoman

        Try

            frmNonWicWoman.FormMode = FormModeTypeEnum.Add

            frmNonWicWoman.AreaCode = NonWicWomanList.Clinic.Areacode

            If frmNonWicWoman.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then

                nonWicWomanInfantInfo = frmNonWicWoman.NonWomanInfantInfo

                nonWicWomanInfantInfo = ServiceAgents.Instance.NonWicServicesAgent.SaveNonWicWomanInfantInfo(nonWicWomanInfantInfo)

                mNonWicWomanInfantListItems.AddNewWomanAndInfants(nonWicWomanInfantInfo)

                PopulateNonWicWomanList(mNonWicWomanInfantListItems)

            End If

        Catch ex As Exception

            Throw ex

        Finally

            frmNonWicWoman = Nothing

            nonWicWomanInfantInfo = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' The full record is loaded by ID before the dialog opens in Edit mode. After saving, the
    ''' cached rows for that woman are updated from a fresh read of the stored record, then the list
    ''' is redrawn.
    ''' </summary>
    Private Sub EditNonWicWoman(ByVal nonWicWomanId As Integer)

        Dim nonWicWomanInfantInfo As New NonWicWomanInfantInfo
        Dim frmNonWicWoman As New frmNonWicWoman

        Try

            nonWicWomanInfantInfo = ServiceAgents.Instance.NonWicServicesAgent.GetNonWicWomanInfantInfo(nonWicWomanId)

            frmNonWicWoman.NonWomanInfantInfo = nonWicWomanInfantInfo

            frmNonWicWoman.FormMode = FormModeTypeEnum.Edit

            frmNonWicWoman.AreaCode = NonWicWomanList.Clinic.Areacode

            If frmNonWicWoman.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then

                nonWicWomanInfantInfo = frmNonWicWoman.NonWomanInfantInfo

                ' Compact drops an unchanged woman and unchanged infants, so once the save
                ' succeeds the list is rebuilt from the record as stored.
                nonWicWomanInfantInfo.Compact()

                ServiceAgents.Instance.NonWicServicesAgent.SaveNonWicWomanInfantInfo(nonWicWomanInfantInfo)

                mNonWicWomanInfantListItems.UpdateWomanAndInfants(ServiceAgents.Instance.NonWicServicesAgent.GetNonWicWomanInfantInfo(nonWicWomanId))

                PopulateNonWicWomanList(mNonWicWomanInfantListItems)

            End If

        Catch ex As Exception

            Throw ex

        Finally

            frmNonWicWoman = Nothing

            nonWicWomanInfantInfo = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Service failures go to the menu handler, which shows them and skips the refreshing search.
    ''' </summary>
    Private Sub DeleteNonWicWoman(ByVal nonWicWomanId As Integer)

        Try

            ServiceAgents.Instance.NonWicServicesAgent.DeleteNonWicWoman(mSelectedWomanId)

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Each criterion uses its own GetNonWicWomen overload. The ID is read as Int64 and then
    ''' narrowed by CInt, so a raw ID above the Int32 range, such as "3000000000", throws an
    ''' OverflowException that the Search button's handler shows. The demographics overload takes
    ''' first name before last name, and the ZIP is passed raw without trimming. invokedFromSearch
    ''' is False when called after a delete, which suppresses the no-match message.
    ''' </summary>
    Private Sub Search(ByVal invokedFromSearch As Boolean)

        If Me.radNonWicId.Checked Then

            mNonWicWomanInfantListItems = ServiceAgents.Instance.NonWicServicesAgent.GetNonWicWomen(CInt(Convert.ToInt64(Me.umeNonWicId.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))))

        ElseIf Me.radInfantDOB.Checked Then

            mNonWicWomanInfantListItems = ServiceAgents.Instance.NonWicServicesAgent.GetNonWicWomen(Convert.ToDateTime(Me.uccInfantDOB.Value))

        ElseIf Me.radDemographics.Checked Then

            mNonWicWomanInfantListItems = ServiceAgents.Instance.NonWicServicesAgent.GetNonWicWomen(Me.txtFirstName.Text.Trim(), Me.txtLastName.Text.Trim(), Me.txtMiddleInitial.Text.Trim(), Me.umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim(), Me.txtAddress.Text.Trim(), Me.txtCity.Text.Trim(), CStr(Me.cboState.SelectedValue), Me.umeZipCode.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))

        End If

        If mNonWicWomanInfantListItems.Count > 0 Then

            PopulateNonWicWomanList(mNonWicWomanInfantListItems)

        Else

            Me.lvNonWicWomanList.Items.Clear()

            ' Called directly so the commands that depend on a selection are disabled now that the
            ' list has no rows.
            Me.lvNonWicWomanList_SelectedIndexChanged(Nothing, Nothing)

            If invokedFromSearch Then
                MessageBox.Show(mResourceManager.GetString(20088D), Me.Text + " - " + Me.butSearch.Text.Replace("&", ""), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            End If

            If Me.radDemographics.Checked Then
                txtLastName.Focus()
            ElseIf Me.radInfantDOB.Checked Then
                uccInfantDOB.Focus()
            Else
                umeNonWicId.Focus()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Clears the fields of every criterion except the one named. For Demographics, only the ID and
    ''' date are cleared, and the state is reset to the profile default rather than blanked.
    ''' </summary>
    Private Sub ClearSearchConditions(ByVal searchBy As SearchByTypeEnum)

        If searchBy = SearchByTypeEnum.Demographics Then

            Me.umeNonWicId.Text = String.Empty
            Me.uccInfantDOB.Value = String.Empty

        ElseIf searchBy = SearchByTypeEnum.InfantDateOfBirth Then

            Me.txtFirstName.Text = String.Empty
            Me.txtLastName.Text = String.Empty
            Me.txtMiddleInitial.Text = String.Empty
            Me.umeTelephone.Text = String.Empty
            Me.txtAddress.Text = String.Empty
            Me.txtCity.Text = String.Empty
            Me.cboState.SelectedValue = GetStateProfile.StateCode
            Me.umeZipCode.Text = String.Empty
            Me.umeNonWicId.Text = String.Empty

        ElseIf searchBy = SearchByTypeEnum.NonWicId Then

            Me.txtFirstName.Text = String.Empty
            Me.txtLastName.Text = String.Empty
            Me.txtMiddleInitial.Text = String.Empty
            Me.umeTelephone.Text = String.Empty
            Me.txtAddress.Text = String.Empty
            Me.txtCity.Text = String.Empty
            Me.cboState.SelectedValue = GetStateProfile.StateCode
            Me.umeZipCode.Text = String.Empty
            Me.uccInfantDOB.Value = String.Empty

        End If

    End Sub


    ''' <summary>
    ''' CheckedChanged fires for the button being unchecked as well as the one being checked, so
    ''' this can run twice per switch. Each run acts only on which button is currently checked, so
    ''' the outcome is the same. The Else branch covers demographics.
    ''' </summary>
    Private Sub OnGroupChangeInSearchFields(ByVal sender As Object, ByVal e As System.EventArgs) Handles radNonWicId.CheckedChanged, radInfantDOB.CheckedChanged, radDemographics.CheckedChanged

        If Me.radNonWicId.Checked Then

            Me.grpNonWicId.Enabled = True
            Me.grpInfantDOB.Enabled = False
            Me.grpDemographics.Enabled = False

            Me.ClearSearchConditions(SearchByTypeEnum.NonWicId)

        ElseIf Me.radInfantDOB.Checked Then

            Me.grpNonWicId.Enabled = False
            Me.grpInfantDOB.Enabled = True
            Me.grpDemographics.Enabled = False

            Me.ClearSearchConditions(SearchByTypeEnum.InfantDateOfBirth)

        Else

            Me.grpNonWicId.Enabled = False
            Me.grpInfantDOB.Enabled = False
            Me.grpDemographics.Enabled = True

            Me.ClearSearchConditions(SearchByTypeEnum.Demographics)


        End If

    End Sub

End Class
