' Presents the system administration functions as a list view and opens the matching modal dialog
' when the user picks one. Load fills two image lists and adds one item per function, tagging each
' with an ImageIndex. The selection handler switches on that ImageIndex, so the index given to
' each item in Load must match a Case in OnFunction_Selected. Most openers first check the current
' staff member's permission and show a resource-built message when it is missing. The agency ID
' given to the constructor is used by Load's service-site lookup and by the nutrition assessment
' questions dialog.
#Region " Imports "

Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.Shared.Security
Imports WIC.Windows.Participant
Imports WIC.Security

#End Region

Public Class frmSysAdmin

#Region " Constructors "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Chains to the parameterless constructor so InitializeComponent runs before the IDs are
    ''' stored. If the form is built with the parameterless constructor instead, mAgencyID stays
    ''' Nothing, and that Nothing is what reaches GetServiceSites in Load and the nutrition
    ''' assessment questions dialog.
    ''' </summary>
    Public Sub New(ByVal AgencyID As String, ByVal ClinicID As String)
        Me.New()

        mAgencyID = AgencyID
        mClinicID = ClinicID

    End Sub

#End Region


#Region " Class Members "

    ''' <summary>
    ''' Agency set by the two-argument constructor; Load and OpenLocalNutritionAssessmentQuestions
    ''' read it, while the other openers take the agency from the current staff member's location
    ''' instead.
    ''' </summary>
    Private mAgencyID As String = Nothing
    Private mClinicID As String = Nothing
    ''' <summary>
    ''' Instance used only for the GetImage calls in Load; the rest of the form calls the shared
    ''' ResourceManager members directly.
    ''' </summary>
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Small-icon list built in Load; its image positions are the ImageIndex values the list view
    ''' items use.
    ''' </summary>
    Private mImageList As New ImageList
    Private mUtils As WIC.Common.Utilities

#End Region

#Region " Constants "

    ''' <summary>
    ''' The item captions below also fill the permission messages, and
    ''' LocalNutritionAssessmentQuestions is passed as the title of its dialog, so renaming a
    ''' caption changes that text too.
    ''' </summary>
    Private Const FormTitle As String = "System Administration"
    Private Const AgencySettings As String = "Agency Settings"
    Private Const AgencySettingsSubTitle As String = "Adjust information for all clinics in the agency"
    Private Const ClinicInfo As String = "Clinic Information"
    Private Const ClinicInfoSubTitle As String = "Adjust information and default settings for clinic"
    Private Const LocalUseQuestion As String = "Local Use Questions"
    Private Const LocalUseQuestionSubTitle As String = "Maintain local use questions and answers"
    Private Const MedicalClinic As String = "Maintain Medical Clinics"
    Private Const MedicalClinicSubTitle As String = "Set up a list of medical clinics for the agency"
    Private Const MedicalProvider As String = "Maintain Medical Providers"
    Private Const MedicalProviderSubTitle As String = "Set up a list of medical providers for the agency"
    Private Const Programs As String = "Programs"
    Private Const ProgramsSubTitle As String = "Set up programs for State, Agency and Clinics"
    Private Const Organizations As String = "Organizations"
    Private Const OrganizationsSubTitle As String = "Set up organizations for Programs and Outreach"
    Private Const ViewSystemLog As String = "View System Access Log"
    Private Const ViewSystemLogSubTitle As String = "View, print, or purge system access log"
    Private Const ViewEventLog As String = "View Event Logs"
    Private Const ViewEventLogSubTitle As String = "View process event logs"
    Private Const InitialWindowTitle As String = "System Administration Functions"
    Private Const DataSyncHistory As String = "Data Sync History"
    Private Const DataSyncHistorySubTitle As String = "View data sync history"
    Private Const EBTManageUtil As String = "EBT Management Utility"
    Private Const EBTManageUtilSubTitle As String = "Manage EBT Settings and Data"
    Private Const LocalNutritionAssessmentQuestions As String = "Maintain Local Nutrition Assessment Questions"
    Private Const LocalNutritionAssessmentQuestionsSubTitle As String = "Maintain nutrition assessment questions used in the local agency"
    Private Const PotentialDuplicateParticipants As String = "Potential Duplicate Participants"
    Private Const PotentialDuplicateParticipantsSubTitle As String = "Maintain Potential Duplicate Participants"


#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Shared by double-click, the Open menu item and the Enter key (see frmSysAdmin_KeyPress);
    ''' nothing happens when no item is selected. The switch is on the item's ImageIndex, not its
    ''' position in the list, because the EBT item may be left out. For example, without it the
    ''' nutrition assessment item sits at position 10 but keeps ImageIndex 11, so Case 11 still
    ''' opens the right dialog.
    ''' </summary>
    Public Sub OnFunction_Selected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwAdminFunctions.DoubleClick, miOpen.Click
        If lvwAdminFunctions.SelectedIndices.Count > 0 Then
            ' The wait cursor is set before the Try so the Finally can always restore it, even
            ' when an opener or its dialog throws.
            Me.Cursor = Cursors.WaitCursor
            ' MultiSelect is turned off in Load, so the first selected item is the only one.
            Dim imageIndex As Integer = lvwAdminFunctions.SelectedItems(0).ImageIndex
            Try
                Select Case imageIndex
                    Case 0
                        OpenFrmAgencySettings()

                    Case 1
                        OpenClinicInformationMaintenance()

                    Case 2
                        OpenSurveyQuestionsDialog()

                    Case 3
                        OpenMedicalClinicsDialog()

                    Case 4
                        OpenMedicalProvidersDialog()

                    Case 5
                        OpenProgramsDialog()

                    Case 6
                        OpenOrganizationsDialog()

                    Case 7
                        OpenAccessLogDialog()

                    Case 8
                        OpenEventLogListDialog()

                    Case 9
                        OpenDataSyncHistory()
                    Case 10
                        OpenEBTManageUtil()

                    Case 11
                        OpenLocalNutritionAssessmentQuestions()

                    Case 12
                        OpenPotentialDuplicateParticipants()

                    ' Reached for an ImageIndex outside 0 to 12, such as an item with no image
                    ' assigned.
                    Case Else
                        MsgBox("No application selected from the list. Please select an application from the list and retry.", MsgBoxStyle.Exclamation, Me.Text)
                End Select

            Catch ex As Exception
                ' Any exception from the opened dialog comes back here and is reported under the
                ' form's title instead of ending the handler.
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Needs Local-level AgencySettings permission, while most other openers check State level. The
    ''' agency comes from the staff member's location, not from mAgencyID, and the dialog result is
    ''' not acted on.
    ''' </summary>
    Private Sub OpenFrmAgencySettings()
        Dim newForm As frmAgencySettings
        Dim results As DialogResult

        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Local, FeatureTypeEnum.AgencySettings) Then
            newForm = New frmAgencySettings()
            newForm.AgencyId = ApplicationManager.CurrentStaffMember.Location.AgencyId
            results = newForm.ShowDialog()

        Else
            ' The resource message is filled with a verb and the item caption; this opener uses
            ' "update" where most others use "view".
            MsgBox(ResourceManager.GetString(ResourceManager.MessageStatus.Invalid_Permission, New String() {"update", AgencySettings}), MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Needs State-level ClinicInformation permission and passes the staff member's agency to the
    ''' clinics dialog.
    ''' </summary>
    Private Sub OpenClinicInformationMaintenance()
        Dim newForm As frmClinics
        Dim results As DialogResult
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.State, FeatureTypeEnum.ClinicInformation) Then
            newForm = New frmClinics
            newForm.AgencyId = ApplicationManager.CurrentStaffMember.Location.AgencyId
            results = newForm.ShowDialog
            If (results = DialogResult.OK) Then
            End If

        Else
            MsgBox(ResourceManager.GetString(ResourceManager.MessageStatus.Invalid_Permission, New String() {"view", ClinicInfo}), MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as clinic information: State-level DataSyncHistory permission, with the staff
    ''' member's agency passed to the history dialog.
    ''' </summary>
    Private Sub OpenDataSyncHistory()
        Dim newForm As frmDataSyncHistory
        Dim results As DialogResult
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.State, FeatureTypeEnum.DataSyncHistory) Then
            newForm = New frmDataSyncHistory
            newForm.AgencyId = ApplicationManager.CurrentStaffMember.Location.AgencyId
            results = newForm.ShowDialog
            If (results = DialogResult.OK) Then
            End If

        Else
            MsgBox(ResourceManager.GetString(ResourceManager.MessageStatus.Invalid_Permission, New String() {"view", DataSyncHistory}), MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' State-level Organizations permission; the dialog gets no agency, unlike the clinic and sync
    ''' history dialogs.
    ''' </summary>
    Private Sub OpenOrganizationsDialog()
        Dim newForm As frmOrganizations
        Dim results As DialogResult
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.State, FeatureTypeEnum.Organizations) Then
            newForm = New frmOrganizations
            results = newForm.ShowDialog
        Else
            MsgBox(ResourceManager.GetString(ResourceManager.MessageStatus.Invalid_Permission, New String() {"view", Organizations}), MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' State-level MedicalClinic permission; the message uses a literal name rather than the
    ''' MedicalClinic caption constant.
    ''' </summary>
    Private Sub OpenMedicalClinicsDialog()
        Dim newForm As frmMedicalClinics
        Dim results As DialogResult
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.State, FeatureTypeEnum.MedicalClinic) Then
            newForm = New frmMedicalClinics
            results = newForm.ShowDialog
        Else
            MsgBox(ResourceManager.GetString(ResourceManager.MessageStatus.Invalid_Permission, New String() {"view", "Medical Clinics"}), MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' State-level MedicalProviders permission; like the medical clinics opener, the message uses a
    ''' literal name.
    ''' </summary>
    Private Sub OpenMedicalProvidersDialog()
        Dim newForm As frmMedicalProviders
        Dim results As DialogResult
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.State, FeatureTypeEnum.MedicalProviders) Then
            newForm = New frmMedicalProviders
            results = newForm.ShowDialog
        Else
            MsgBox(ResourceManager.GetString(ResourceManager.MessageStatus.Invalid_Permission, New String() {"view", "Medical Providers"}), MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub OpenAccessLogDialog()
        Dim newForm As frmAccessLog
        Dim results As DialogResult
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.State, FeatureTypeEnum.AccessLog) Then
            Me.Cursor = Cursors.WaitCursor
            newForm = New frmAccessLog
            results = newForm.ShowDialog
            Me.Cursor = Cursors.Default
        Else
            MsgBox(ResourceManager.GetString(ResourceManager.MessageStatus.Invalid_Permission, New String() {"view", "System Access Log"}), MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Opens without any permission check here; the feature type and AccessVerb.None go to the
    ''' dialog. Using disposes the dialog once it closes.
    ''' </summary>
    Private Sub OpenSurveyQuestionsDialog()
        Using newForm As New frmManageSurveyQuestions(FeatureTypeEnum.ParticipantSurvey, AccessVerb.None)
            newForm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' State-level Programs permission; the dialog is shown without any agency.
    ''' </summary>
    Private Sub OpenProgramsDialog()
        Dim newForm As frmPrograms
        Dim results As DialogResult
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.State, FeatureTypeEnum.Programs) Then
            newForm = New frmPrograms
            results = newForm.ShowDialog
        Else
            MsgBox(ResourceManager.GetString(ResourceManager.MessageStatus.Invalid_Permission, New String() {"view", Programs}), MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub OpenEventLogListDialog()
        Dim newForm As frmEventLogList
        Dim results As DialogResult
        ' Either State-level or Local-level ApplicationEventLog permission is enough. Because Or
        ' is used rather than OrElse, both HasPermission calls always run.
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.State, FeatureTypeEnum.ApplicationEventLog) Or ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Local, FeatureTypeEnum.ApplicationEventLog) Then
            Me.Cursor = Cursors.WaitCursor
            newForm = New frmEventLogList
            results = newForm.ShowDialog
            Me.Cursor = Cursors.Default
        Else
            MsgBox(ResourceManager.GetString(ResourceManager.MessageStatus.Invalid_Permission, New String() {"view", "Event Logs"}), MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' No permission check here. The EBT item only appears when Load found Local EBTManagementUtil
    ''' permission and at least one EBT-capable site. There is no Try, so on an exception the
    ''' caller's Finally resets the cursor.
    ''' </summary>
    Private Sub OpenEBTManageUtil()
        Me.Cursor = Cursors.WaitCursor
        Dim newForm As frmEBTManagementUtil = New frmEBTManagementUtil()
        newForm.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' No permission check here; the caption becomes the dialog title, with the Questionnaires
    ''' feature, AccessVerb.None and mAgencyID. The Finally restores the cursor even if the dialog
    ''' throws.
    ''' </summary>
    Private Sub OpenLocalNutritionAssessmentQuestions()
        Try
            ' Show the View Interview Questions maintenance dialog...
            Me.Cursor = Cursors.WaitCursor

            Using viewInterviewQuestionsDialog As New frmInterviewAgencyQuestions(LocalNutritionAssessmentQuestions, FeatureTypeEnum.Questionnaires, AccessVerb.None, mAgencyID)
                ' The dialog gets its own clone of this form's icon, and that clone is released
                ' along with the dialog when the Using block ends.
                viewInterviewQuestionsDialog.Icon = Me.Icon.Clone()
                viewInterviewQuestionsDialog.ShowDialog()
            End Using
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub OpenPotentialDuplicateParticipants()
        ' Local-level PotentialDuplicateScreen permission, checked only when the function is
        ' opened; Load adds this item for every user.
        If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Local, FeatureTypeEnum.PotentialDuplicateScreen)) Then
            ' The window icon comes from the shared ResourceManager icon table and is passed to
            ' the screen with False as the second argument.
            Dim screenIcon As System.Drawing.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.PotentialDuplicateParticipantsFuncIcon)
            Using srch As New frmPotentialDuplicateParticipants(screenIcon, False)
                srch.ShowDialog()
            End Using
        Else
            ' Unlike the other messages, this one uses the verb "Access".
            MsgBox(ResourceManager.GetString(ResourceManager.MessageStatus.Invalid_Permission, New String() {"Access", PotentialDuplicateParticipants}), MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub


    ''' <summary>
    ''' Each of the four view handlers sets the list view mode and checks only its own menu item, so
    ''' exactly one view option appears checked after any of them runs.
    ''' </summary>
    Private Sub miLargeIcons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miLargeIcons.Click
        Try
            lvwAdminFunctions.View = View.LargeIcon
            miLargeIcons.Checked = True
            miSmallIcons.Checked = False
            miList.Checked = False
            miDetails.Checked = False
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub miSmallIcons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSmallIcons.Click
        Try
            lvwAdminFunctions.View = View.SmallIcon
            miSmallIcons.Checked = True
            miLargeIcons.Checked = False
            miDetails.Checked = False
            miList.Checked = False
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub miDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDetails.Click
        Try
            lvwAdminFunctions.View = View.Details
            miDetails.Checked = True
            miLargeIcons.Checked = False
            miSmallIcons.Checked = False
            miList.Checked = False
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub miExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miExit.Click
        Me.Dispose()
    End Sub

    Private Sub miList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miList.Click
        Try
            lvwAdminFunctions.View = View.List
            miDetails.Checked = False
            miLargeIcons.Checked = False
            miSmallIcons.Checked = False
            miList.Checked = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the whole list. The small image list is filled first, then the large one is trimmed
    ''' and extended, then columns and items are added, and finally both image lists are attached
    ''' and the first item is selected.
    ''' </summary>
    Private Sub frmSysAdmin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help file path is the application base directory plus the path from HelpIntegration;
        ' miHelpOnScreen relies on it. It is set before the Try, so the handler below does not
        ' catch a failure here.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICWebServiceSiteFavorites)
        Try
            'Set form title
            Me.Text = FormTitle

            'Add list view images
            mImageList.Images.Add(mResourceManager.GetImage(ResourceManager.ImageResourceLocatorTypeEnum.AgencySetting))
            mImageList.Images.Add(mResourceManager.GetImage(ResourceManager.ImageResourceLocatorTypeEnum.ClinicInformation))
            mImageList.Images.Add(mResourceManager.GetImage(ResourceManager.ImageResourceLocatorTypeEnum.LocalUseQuestions))
            mImageList.Images.Add(mResourceManager.GetImage(ResourceManager.ImageResourceLocatorTypeEnum.MedicalClinicFunc))
            mImageList.Images.Add(mResourceManager.GetImage(ResourceManager.ImageResourceLocatorTypeEnum.MedicalProviderFunc))
            mImageList.Images.Add(mResourceManager.GetImage(ResourceManager.ImageResourceLocatorTypeEnum.ProgramFunc))
            mImageList.Images.Add(mResourceManager.GetImage(ResourceManager.ImageResourceLocatorTypeEnum.OrganizationsFunc))
            mImageList.Images.Add(mResourceManager.GetImage(ResourceManager.ImageResourceLocatorTypeEnum.AccessLogFunc))
            mImageList.Images.Add(mResourceManager.GetImage(ResourceManager.ImageResourceLocatorTypeEnum.EventLogFunc))
            mImageList.Images.Add(mResourceManager.GetImage(ResourceManager.ImageResourceLocatorTypeEnum.DataSyncHistoryFunc))
            mImageList.Images.Add(mResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.NutritionAssessmentFunctionIcon))
            'Remove all the icons large icons which are no more needed from default icon strip
            LargeIcons.Images.RemoveAt(14)
            ' Removals go from the highest index down, so each RemoveAt still hits its original
            ' position; removing 11 first would shift the old 12 into slot 11. The designer list
            ' must hold at least 15 images, or the exception is caught below and the rest of Load
            ' is skipped.
            LargeIcons.Images.RemoveAt(13)
            LargeIcons.Images.RemoveAt(12)
            LargeIcons.Images.RemoveAt(11)

            mImageList.Images.Add(Me.Icon.Clone)
            LargeIcons.Images.Add(WIC.Common.ResourceManager.GetIcon(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.EBTFunctionIcon, WIC.Common.ResourceManager.IconDimension.ThirtyTwo))
            mImageList.Images.Add(ResourceManager.Images(ResourceManager.ImageResourceLocatorTypeEnum.PotentialDuplicateFunctionIcon_16x16))
            LargeIcons.Images.Add(ResourceManager.Images(ResourceManager.ImageResourceLocatorTypeEnum.PotentialDuplicateFunctionIcon_32x32))
            ' The name column gets 40% of the list width less 4 pixels, and the description column
            ' gets the rest. For example, with a width of 504 the adjusted width is 500, so Name
            ' is 200 and Description is 300. An odd result such as 501 × 0.4 = 200.4 converts to
            ' 200.
            Dim widthReservedForScrollbar As Integer = 4
            Dim widthPlusMarginFactor As Decimal = 0.4D
            Dim adjustedLvwWidth As Integer = lvwAdminFunctions.Width - widthReservedForScrollbar
            'Build columns for the listview
            lvwAdminFunctions.Columns.Add("Name", Convert.ToInt32(adjustedLvwWidth * widthPlusMarginFactor), HorizontalAlignment.Left)
            lvwAdminFunctions.Columns.Add("Description", adjustedLvwWidth - lvwAdminFunctions.Columns(0).Width, HorizontalAlignment.Left)
            ' Single selection keeps OnFunction_Selected's use of SelectedItems(0) unambiguous.
            lvwAdminFunctions.MultiSelect = False

            'Setup list view agency settings item
            Dim lvwAgencySettingsItem As New ListViewItem(AgencySettings)
            lvwAgencySettingsItem.SubItems.Add(AgencySettingsSubTitle)
            ' This ImageIndex both picks the icon and is the value OnFunction_Selected switches
            ' on, so each item's index must match its Case there.
            lvwAgencySettingsItem.ImageIndex = 0
            lvwAdminFunctions.Items.Add(lvwAgencySettingsItem)

            'Setup list view clinic info item
            Dim lvwClinicInfoItem As New ListViewItem(ClinicInfo)
            lvwClinicInfoItem.SubItems.Add(ClinicInfoSubTitle)
            lvwClinicInfoItem.ImageIndex = 1
            lvwAdminFunctions.Items.Add(lvwClinicInfoItem)

            'Setup list view agency use questions item
            Dim lvwLocalUseQuestions As New ListViewItem(LocalUseQuestion)
            lvwLocalUseQuestions.SubItems.Add(LocalUseQuestionSubTitle)
            lvwLocalUseQuestions.ImageIndex = 2
            lvwAdminFunctions.Items.Add(lvwLocalUseQuestions)

            'Setup list view maintain medical clinics item
            Dim lvwMedicalClinics As New ListViewItem(MedicalClinic)
            lvwMedicalClinics.SubItems.Add(MedicalClinicSubTitle)
            lvwMedicalClinics.ImageIndex = 3
            lvwAdminFunctions.Items.Add(lvwMedicalClinics)

            'Setup list view maintain medical providers item
            Dim lvwMedicalProviders As New ListViewItem(MedicalProvider)
            lvwMedicalProviders.SubItems.Add(MedicalProviderSubTitle)
            lvwMedicalProviders.ImageIndex = 4
            lvwAdminFunctions.Items.Add(lvwMedicalProviders)

            Dim lvwProgramsItem As New ListViewItem(Programs)
            lvwProgramsItem.SubItems.Add(ProgramsSubTitle)
            lvwProgramsItem.ImageIndex = 5
            lvwAdminFunctions.Items.Add(lvwProgramsItem)

            'Setup list view Organizations item
            Dim lvwOrganizationsItem As New ListViewItem(Organizations)
            lvwOrganizationsItem.SubItems.Add(OrganizationsSubTitle)
            lvwOrganizationsItem.ImageIndex = 6
            lvwAdminFunctions.Items.Add(lvwOrganizationsItem)

            'Setup list view Access log item
            Dim lvwAccessLogItem As New ListViewItem(ViewSystemLog)
            lvwAccessLogItem.SubItems.Add(ViewSystemLogSubTitle)
            lvwAccessLogItem.ImageIndex = 7
            lvwAdminFunctions.Items.Add(lvwAccessLogItem)

            'Setup list view Event log item
            Dim lvwEventLogItem As New ListViewItem(ViewEventLog)
            lvwEventLogItem.SubItems.Add(ViewEventLogSubTitle)
            lvwEventLogItem.ImageIndex = 8
            lvwAdminFunctions.Items.Add(lvwEventLogItem)

            'Setup list view history log item
            Dim lvwHistoryLogItem As New ListViewItem(DataSyncHistory)
            lvwHistoryLogItem.SubItems.Add(DataSyncHistorySubTitle)
            lvwHistoryLogItem.ImageIndex = 9
            lvwAdminFunctions.Items.Add(lvwHistoryLogItem)

            ' The EBT item needs Local EBTManagementUtil permission plus at least one site of this
            ' agency that can issue EBT. The sites arrive as XML from the service and are
            ' deserialized by Translator into the collection.
            If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Local, FeatureTypeEnum.EBTManagementUtil)) Then
                Dim clinicList As New WIC.Utilities.ServiceSites()
                Dim tr As Translator = New Translator
                Dim sites As String = ServiceInstance.SystemServices.GetServiceSites(mAgencyID)
                tr.fromXML(sites, clinicList)
                If clinicList.Count > 0 Then
                    Dim filters As New Filters
                    filters.Add(New Filter("CanIssueEbt", OperatorType.Equal, True), ComparerType.And_)
                    ' Search is kept only for sites whose CanIssueEbt equals True, and its result
                    ' is cast back to ServiceSites so Count can be read again.
                    clinicList = CType(clinicList.Search(filters), ServiceSites)
                End If

                If clinicList.Count > 0 Then
                    Dim lvwEbtManagementItem As New ListViewItem(EBTManageUtil)
                    lvwEbtManagementItem.SubItems.Add(EBTManageUtilSubTitle)
                    lvwEbtManagementItem.ImageIndex = 10
                    lvwAdminFunctions.Items.Add(lvwEbtManagementItem)
                End If
            End If
            ' The nutrition assessment and potential duplicate items are added for every user; any
            ' access check happens only when they are opened.
            Dim lvwNutritionAssessmentQuestionItem As New ListViewItem(LocalNutritionAssessmentQuestions)
            lvwNutritionAssessmentQuestionItem.SubItems.Add(LocalNutritionAssessmentQuestionsSubTitle)
            lvwNutritionAssessmentQuestionItem.ImageIndex = 11
            lvwAdminFunctions.Items.Add(lvwNutritionAssessmentQuestionItem)

            Dim lvwPotentialDuplicateItem As New ListViewItem(PotentialDuplicateParticipants)
            lvwPotentialDuplicateItem.SubItems.Add(PotentialDuplicateParticipantsSubTitle)
            lvwPotentialDuplicateItem.ImageIndex = 12
            lvwAdminFunctions.Items.Add(lvwPotentialDuplicateItem)

            'Assign objects to listview
            lvwAdminFunctions.SmallImageList = mImageList
            lvwAdminFunctions.LargeImageList = LargeIcons
            lvwAdminFunctions.View = View.Details

            'Select the first item in the list
            lvwAdminFunctions.Items(0).Selected = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miHelpOnScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miHelpOnScreen.Click
        ' Simulates F1 so the HelpProvider opens the help file whose path was set in Load.
        System.Windows.Forms.SendKeys.Send("{F1}")
    End Sub

    Private Sub miAboutSysAdminApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAboutSysAdminApp.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim aboutForm As New WIC.Windows.Common.frmAbout
            aboutForm.ShowDialog()
            aboutForm = Nothing
        Catch ex As Exception
            ' Errors here are reported under InitialWindowTitle rather than the form's current
            ' text.
            HandleException(ex, InitialWindowTitle)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmSysAdmin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter reuses the same dispatcher as double-click, so it opens whatever item is selected;
        ' the key event args are passed through as plain EventArgs.
        If e.KeyChar = ControlChars.Cr Then
            'intercept 'enter' to give default options
            'on screens for enter key
            OnFunction_Selected(sender, e)
        End If
    End Sub

#End Region

End Class
