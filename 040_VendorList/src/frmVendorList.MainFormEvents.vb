Option Explicit On
Imports WIC.Common
Imports WIC.LocalCache
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports WIC.ServiceAgents
Imports WIC.Vendor
Imports WIC.Shared.Security
Imports Security = WIC.Security


Partial Public Class frmVendorList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Main Form "

    ''' <summary>
    ''' Clean up the open vendor screens.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmVendorList_Closing(ByVal sender As Object, _
                                      ByVal e As System.ComponentModel.CancelEventArgs) _
            Handles Me.Closing

        ' Vendor folder windows opened from this screen are closed with it.
        CloseVendorFolderWindows()

    End Sub

    ''' <summary>
    ''' Load form and build UI.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmVendorList_Load(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) _
            Handles MyBase.Load

        ' wait cursor
        Me.Cursor = Cursors.WaitCursor

        Dim iconResources As New ResourceManager()

        ' The help file path is resolved against the application's base directory, not the current
        ' working directory.
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & _
          HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Vendor, _
          HelpIntegration.MainExecutableModeEnum.Normal)
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        ' HelpNavigator.TopicId needs a topic ID. CType of the enum to String gives its numeric
        ' value as text, not the member name.
        Me.HelpProvider1.SetHelpKeyword(Me, CType(HelpIntegration.MainTopicEnum.Vendor, String))


        ' set application icon
        Me.Icon = iconResources.GetIcon(CType(ResourceManager.IconType.Vendor, Decimal))

        ' create context menu
        Dim vendorMenu As System.Windows.Forms.Menu = New WIC.Windows.Vendor.ContextMenu()

        ' One Try covers every startup step. An exception in any load call skips the remaining
        ' steps, including the pending-EBT pass, and the cursor is reset in Finally either way.
        Try

            ' assign context menu to toolbar button
            Me.tbbSystemTools.DropDownMenu = vendorMenu

            ' disable Open Vendor Folder button
            Me.tbbOpenVendorFolder.Enabled = False
            ' The toolbar button and the menu item are both disabled so they stay in step.
            Me.miOpenVendorFolder.Enabled = False

            ' set default column and button states
            InitializeInterface()

            ' based on search type, add columns to search grid
            AddSearchColumnsToDataGrid()

            ' set current agency and clinic 
            mAgencyID = ApplicationManager.CurrentStaffMember.Location.AgencyId
            ' mAgencyID and mClinicID must be set before the pending-EBT block below. Both
            ' CheckProcess and ResolveEBTPending take them.
            mClinicID = ApplicationManager.CurrentStaffMember.Location.ClinicId

            ' load images
            LoadImages()

            ' load county information
            LoadCounty()

            ' load peer group information
            LoadPeerGroup()

            ' load status information
            LoadVendorStatus()

            ' load corporate parent information
            LoadCorporateParent()

            ' determine the vendor pattern from business rules
            umeVendorID.Pattern = BusinessRules.GetVendorIDPattern()

            ' determine the stamp number pattern from business rules
            umeStampNumber.Pattern = BusinessRules.GetStampNumberPattern()

            ' The food price multiplier menu item is shown only when price surveys are not done by
            ' UPC.
            If BusinessRules.GetIsPriceSurveyByUPC Then
                miMaintainFoodPriceMultiplier.Visible = False
            Else
                miMaintainFoodPriceMultiplier.Visible = True
            End If

            ' check pending EBT items
            Dim EBTdt As DataTable
            EBTdt = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetEBTPendingHouseHolds(True)

            ' A Nothing table or an empty one skips the whole pending-EBT pass, so no CheckProcess
            ' is created and no email is sent.
            If Not IsNothing(EBTdt) AndAlso EBTdt.Rows.Count > 0 Then

                Dim errorSB As New System.Text.StringBuilder

                ' Built from the agency and clinic IDs set above, so those assignments must stay
                ' ahead of this block.
                Dim EBTCheck As New WIC.Windows.FoodInstruments.CheckProcess(mClinicID, mAgencyID)
                Dim i As Integer

                'setup holding class variables
                For i = 0 To EBTdt.Rows.Count - 1

                    ' Rows whose first column is not numeric are skipped. Numeric values that
                    ' match neither action type fall through both Case branches and are also
                    ' ignored.
                    If IsNumeric(EBTdt.Rows(i).Item(0)) Then
                        Select Case CInt(EBTdt.Rows(i).Item(0))
                            Case ActionType.PendingIssuance

                                'resolve issuance
                                Dim EbtReturn As Utilities.EBTIssuanceReturnCode
                                ' Column 1 of the pending row identifies the item to resolve. The
                                ' service result is converted to Integer and then read as an
                                ' EBTIssuanceReturnCode.
                                Dim Issuance As Integer = CType(WIC.ServiceAgents.ServiceInstance.ParticipantServices.ResolveEBTPending(CType(EBTdt.Rows(i).Item(1), String), mClinicID, mAgencyID), Integer)
                                EbtReturn = CType(Issuance, Utilities.EBTIssuanceReturnCode)
                                Select Case EbtReturn
                                    Case Utilities.EBTIssuanceReturnCode.Accepted, Utilities.EBTIssuanceReturnCode.Accepted_Day_Old
                                        ' Exit For leaves the whole row loop, not just this
                                        ' Select, so once one issuance is accepted no later
                                        ' pending row is examined in this run.
                                        Exit For
                                    Case Utilities.EBTIssuanceReturnCode.Accepted_Pending_Void
                                        'Data error, void Issuance.
                                        If errorSB.Length = 0 Then errorSB.Append("Data error(s) found with the following Compliance Buy records: <BR />")
                                        ' Column 4 holds the compliance buy number and column 2
                                        ' the issuance number, the same columns the void branch
                                        ' reports. Entries are separated by HTML break tags, not
                                        ' newlines.
                                        errorSB.Append("Action: Issuance; Compliance Buy Number: " & EBTdt.Rows(i).Item(4) & "; Issuance Number: " & EBTdt.Rows(i).Item(2) & " <BR />")
                                End Select

                            Case ActionType.PendingVoid

                                'get participant
                                Dim p As New WIC.Participant.Participant
                                Dim t As New DRALENIA.BPDS.DataAccess.Translator
                                ' Column 4 must convert to Integer, or the exception abandons the
                                ' remaining rows and goes to the load handler. The returned XML is
                                ' read into p.
                                Dim xmlString As String = WIC.ServiceAgents.ServiceInstance.VendorServices.GetComplianceBuyParticipant(CType(EBTdt.Rows(i).Item(4), Integer))
                                t.ReadXMLResponse(xmlString, p, "", "")

                                'check void pending
                                Dim VoidCheck As WIC.Common.Utilities.EBTIssuanceReturnCode = EBTCheck.VerifyPendingVoidProcessed(p)
                                Select Case VoidCheck
                                    Case Utilities.EBTIssuanceReturnCode.Accepted, Utilities.EBTIssuanceReturnCode.Accepted_Day_Old
                                        ' Released here because Exit For jumps past the release
                                        ' after the loop.
                                        EBTCheck = Nothing
                                        ' Exit For here also ends the row loop. Any void or
                                        ' issuance rows after an accepted void are not examined in
                                        ' this run.
                                        Exit For
                                    Case Utilities.EBTIssuanceReturnCode.Accepted_Pending_Void
                                        'Data error, void Issuance.
                                        If errorSB.Length = 0 Then errorSB.Append("Data error(s) found with the following Compliance Buy records: <BR />")
                                        errorSB.Append("Action: Void; Compliance Buy Number: " & EBTdt.Rows(i).Item(4) & "; Issuance Number: " & EBTdt.Rows(i).Item(2) & " <BR />")
                                    ' On bad data the compliance buy is voided by the
                                    ' participant's StateWicId, with the current staff member's
                                    ' identity name recorded.
                                    Case Utilities.EBTIssuanceReturnCode.Failure_Bad_Data
                                        'Void Issuance
                                        WIC.ServiceAgents.ServiceInstance.VendorServices.VoidComplianceBuy(p.Member.StateWicId, ApplicationManager.CurrentStaffMember.Identity.Name)
                                End Select
                        End Select
                    End If

                Next

                ' An email goes out only when at least one Accepted_Pending_Void result was
                ' recorded. Rows with other results send nothing.
                If errorSB.Length > 0 Then
                    'email errors
                    WIC.ServiceAgents.ServiceInstance.VendorServices.EmailComplianceBuyDataErrors(errorSB.ToString)
                End If

                EBTCheck = Nothing
                errorSB = Nothing

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            ' default cursor
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub miSendGroupLetters_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) _
            Handles miSendGroupLetters.Click

        Dim fml As WIC.Windows.Vendor.frmSendFormLetters = Nothing
        Dim strHeading As String = Nothing

        Try

            ' Only the first "&" is removed (start 1, count 1), while every "..." is removed. For
            ' example, "Send &Group Letters..." becomes "Send Group Letters".
            strHeading = Replace(Replace(Me.miSendGroupLetters.Text, "&", "", 1, 1), "...", "")

            ' wait cursor
            Me.Cursor = Cursors.WaitCursor

            fml = New WIC.Windows.Vendor.frmSendFormLetters(Me.Icon, strHeading)
            fml.ShowDialog()

        Catch ex As Exception

            ' strHeading is still Nothing if the failure happens before the caption is read.
            HandleException(ex, strHeading)

        Finally

            ' reset cursor
            Me.Cursor = Cursors.Default

            ' cleanup
            If Not fml Is Nothing Then
                ' The dialog is disposed in Finally, so it is released even when ShowDialog
                ' throws.
                fml.Dispose()
                fml = Nothing
            End If

        End Try

    End Sub

    Private Sub miVendorReports_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) _
             Handles miVendorReports.Click

        ' wait cursor
        Me.Cursor = Cursors.WaitCursor

        Dim vrs As WIC.Windows.Vendor.frmVendorReports = Nothing

        Try

            vrs = New WIC.Windows.Vendor.frmVendorReports(Me.Icon)
            vrs.ShowDialog()

        Catch ex As Exception

            HandleException(ex, Me.InitialWindowTitle)

        Finally

            ' cleanup
            If Not vrs Is Nothing Then
                ' The dialog is disposed whether or not it failed.
                vrs.Dispose()
                vrs = Nothing
            End If

            ' reset cursor
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub miActionDates_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
            Handles miActionDates.Click

        Dim ActionDateForm As frmActionDates = Nothing

        Try

            ' This Replace removes every "&" in the caption, unlike the single replacement used
            ' for the group letters heading.
            ActionDateForm = New frmActionDates(Me.Icon, Me.miActionDates.Text.Replace("...", "").Replace("&", ""))
            ActionDateForm.ShowDialog()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            ' cleanup
            If Not ActionDateForm Is Nothing Then

                ActionDateForm.Dispose()
                ActionDateForm = Nothing

            End If

        End Try

    End Sub

    Private Sub miPeerGroupPricing_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) _
            Handles miPeerGroupPricing.Click


        'Allow only if user has read permissions
        If ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Read, Security.FeatureTypeEnum.MaintainPeerGroupPricing) Then

            ' wait cursor
            Me.Cursor = Cursors.WaitCursor

            Dim maintainPeerGroupPricingForm As frmPeerGroupPricing = New frmPeerGroupPricing

            Try

                maintainPeerGroupPricingForm.Icon = Me.Icon
                maintainPeerGroupPricingForm.ShowDialog()

            Catch ex As Exception

                HandleException(ex, Me.InitialWindowTitle)

            Finally

                ' cleanup
                maintainPeerGroupPricingForm.Dispose()
                maintainPeerGroupPricingForm = Nothing

                ' default cursor
                Me.Cursor = Cursors.Default

            End Try
        Else
            ' Opening this form needs Read permission on MaintainPeerGroupPricing.
            MsgBox("You do not have sufficient permission to view Peer Group Pricing.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        End If

    End Sub

    Private Sub miPeerGroupAssessment_Click(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) _
            Handles miPeerGroupAssessment.Click

        'Allow only if user has read permissions
        If ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Read, Security.FeatureTypeEnum.MaintainPeerGroupAssessment) Then

            ' wait cursor
            Me.Cursor = Cursors.WaitCursor

            Dim maintainPeerGroupAssessmentForm As frmPeerGroupAssessment = New frmPeerGroupAssessment

            Try

                maintainPeerGroupAssessmentForm.ShowDialog()

            Catch ex As Exception

                HandleException(ex, Me.InitialWindowTitle)

            Finally

                ' cleanup
                maintainPeerGroupAssessmentForm.Dispose()
                maintainPeerGroupAssessmentForm = Nothing

                ' default cursor
                Me.Cursor = Cursors.Default

            End Try
        Else
            ' Opening this form needs Read permission on MaintainPeerGroupAssessment.
            MsgBox("You do not have sufficient permission to view Peer Group Assessment.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)

        End If

    End Sub

    Private Sub miFoodInstrumentTypes_Click(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) _
            Handles miFoodInstrumentTypes.Click

        'Allow only if user has Update permissions
        If ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Update, Security.FeatureTypeEnum.MaintainFIPaper) Then

            ' wait cursor
            Me.Cursor = Cursors.WaitCursor

            Dim maintainFoodInstrumentTypes As frmFoodInstrumentTypes = New frmFoodInstrumentTypes(Me.Icon)

            Try

                maintainFoodInstrumentTypes.ShowDialog()

            Catch ex As Exception

                HandleException(ex, Me.InitialWindowTitle)

            Finally

                ' cleanup
                maintainFoodInstrumentTypes.Dispose()
                maintainFoodInstrumentTypes = Nothing

                ' default cursor
                Me.Cursor = Cursors.Default

            End Try
        Else
            MsgBox("You do not have sufficient permission to view Food Instrument Types.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)

        End If

    End Sub

    Private Sub miChangePassword_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
            Handles miChangePassword.Click

        ' wait cursor
        Me.Cursor = Cursors.WaitCursor

        Try

            ' allow user to change password
            WIC.Windows.Vendor.ContextMenu.ChangePassword_Click()

        Catch ex As Exception

            HandleException(ex, Me.InitialWindowTitle)

        Finally

            ' default cursor
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub miSetDefaultPrinters_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) _
            Handles miSetDefaultPrinters.Click

        ' wait cursor
        Me.Cursor = Cursors.WaitCursor

        Try

            ' allow user to set default printer
            WIC.Windows.Vendor.ContextMenu.SelectPrinters_Click()

        Catch ex As Exception

            HandleException(ex, Me.InitialWindowTitle)

        Finally

            ' default cursor
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub miOpenVendorFolder_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) _
            Handles miOpenVendorFolder.Click

        Try

            ' wait cursor
            Me.Cursor = Cursors.WaitCursor

            ' open vendor folder
            OpenVendorFolder()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            ' default cursor
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub miExitVendorApp_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) _
            Handles miExitVendorApp.Click

        ' allow user to exit vendor application
        Me.Cursor = Cursors.WaitCursor

        Try

            CloseVendorApplication()

        Catch ex As Exception

            HandleException(ex, Me.InitialWindowTitle)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub miCreateNewApplicant_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) _
            Handles miCreateNewApplicant.Click

        ' default cursor
        Me.Cursor = Cursors.Default

        Try

            ' Same Create permission check as toolbar button 4. Keep both in step.
            If ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Create, Security.FeatureTypeEnum.CreateNewApplicant) Then

                ' show application information dialog
                ShowApplicantInfomationDialog()
            Else
                MsgBox("You do not have sufficient permission to Create New Applicant.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception

            HandleException(ex, Me.InitialWindowTitle)

        Finally

            ' default cursor
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub miScheduleTraining_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) _
            Handles miScheduleTraining.Click

        'Allow only if user has Create permissions
        If ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Create, Security.FeatureTypeEnum.CreateCustomSchedules) And _
                ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Create, Security.FeatureTypeEnum.ScheduleTrainingCreating) And _
                ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Create, Security.FeatureTypeEnum.MaintainPeerGroupTraining) And _
                ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Create, Security.FeatureTypeEnum.MaintainCustomPeerGroups) Then

            ' wait cursor
            Me.Cursor = Cursors.WaitCursor

            Dim scheduleTrainingForm As frmScheduleGroupTraining = New frmScheduleGroupTraining

            Try

                scheduleTrainingForm.Icon = Me.Icon

                scheduleTrainingForm.ShowDialog()

            Catch ex As Exception

                HandleException(ex, Me.InitialWindowTitle)

            Finally

                scheduleTrainingForm.Dispose()

                ' default cursor
                Me.Cursor = Cursors.Default

            End Try
        Else
            MsgBox("You do not have sufficient permission to Schedule Training.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)

        End If

    End Sub

    Private Sub miTrainingAttended_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) _
            Handles miTrainingAttended.Click

        'Allow only if user has Create permissions
        If ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Create, Security.FeatureTypeEnum.MarkCustomAttendance) And _
                ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Create, Security.FeatureTypeEnum.MarkGroupTrainingAttendance) And _
                ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Create, Security.FeatureTypeEnum.MarkPeerGroupTrainingAttendance) And _
                ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Create, Security.FeatureTypeEnum.MarkCustomPeerGroupAttendance) Then

            ' wait cursor
            Me.Cursor = Cursors.WaitCursor

            Dim trainingAttended As frmTrainingAttended = New frmTrainingAttended

            Try

                trainingAttended.Icon = Me.Icon
                trainingAttended.ShowDialog()

            Catch ex As Exception

                HandleException(ex, Me.InitialWindowTitle)

            Finally

                trainingAttended.Dispose()

                ' default cursor
                Me.Cursor = Cursors.Default

            End Try
        Else
            MsgBox("You do not have sufficient permission to Training Attended.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        End If

    End Sub

#End Region 'end Main Form

#Region " Main Form Controls "

    Private Sub tlbCommon_ButtonClick(ByVal sender As Object, _
                                      ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) _
            Handles tbbCommon.ButtonClick

        ' wait cursor
        Me.Cursor = Cursors.WaitCursor

        Try

            ' clear broken rules
            Me.mBrokenRules.Clear()

            ' determine which toolbar button was pressed
            Select Case Me.tbbCommon.Buttons.IndexOf(e.Button)

                Case 0 ' generate reports

                    ' show generate reports dialog
                    ShowGenerateReportsDialog()

                Case 2 ' telephone call

                    ' allow user to send an internal message or survey alert via the vendor app
                    OpenTelephoneCall()

                Case 3 ' exit vendor application

                    ' allow user to exit vendor application
                    CloseVendorApplication()

                ' This check must stay the same as the one behind the Create New Applicant menu
                ' item.
                Case 4 ' create new applicant

                    'Allow only if user has Create permission
                    If ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Create, Security.FeatureTypeEnum.CreateNewApplicant) Then
                        ' show application information dialog
                        ShowApplicantInfomationDialog()
                    Else
                        MsgBox("You do not have sufficient permission to Create New Applicant.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case 5 ' open vendor folder

                    ' open vendor folder
                    OpenVendorFolder()

            End Select

        Catch ex As Exception

            HandleException(ex, Me.InitialWindowTitle)

        Finally

            ' default cursor
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub txtStampNumber_KeyPress(ByVal sender As System.Object, _
                                        ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' alpha characters
        e.Handled = Not Utilities.IsAlphaCharacter(AscW(e.KeyChar))

    End Sub

    Private Sub cboCounty_SelectedIndexChanged(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) _
            Handles cboCounty.SelectedIndexChanged

        ' wait cursor
        Me.Cursor = Cursors.WaitCursor

        Try

            ' clear broken rules
            Me.mBrokenRules.Clear()

            ' county change
            If Me.cboCounty.SelectedIndex > 0 Then

                ' enable city combobox
                Me.cboCity.Enabled = True

                ' load city
                LoadCity()

            Else

                ' clear selected city
                Me.cboCity.SelectedIndex = -1

                ' disable city combobox
                Me.cboCity.Enabled = False

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            ' default cursor
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub txtSNAPNumber_KeyPress(ByVal sender As System.Object, _
                                       ByVal e As System.Windows.Forms.KeyPressEventArgs) _
            Handles txtSNAPNumber.KeyPress

        ' make sure numeric value was entered
        e.Handled = Not Utilities.IsNumericCharacter(AscW(e.KeyChar))

    End Sub

    Private Sub txtLastName_KeyPress(ByVal sender As System.Object, _
                                     ByVal e As System.Windows.Forms.KeyPressEventArgs) _
            Handles txtLastName.KeyPress

        ' make sure a name or numeric value was entered
        e.Handled = Not (Utilities.IsNameValid(AscW(e.KeyChar)) Or Utilities.IsNumericCharacter(AscW(e.KeyChar)))

    End Sub

    Private Sub txtFirstName_KeyPress(ByVal sender As System.Object, _
                                      ByVal e As System.Windows.Forms.KeyPressEventArgs) _
            Handles txtFirstName.KeyPress

        ' make sure a name or numeric value was entered
        e.Handled = Not (Utilities.IsNameValid(AscW(e.KeyChar)) Or Utilities.IsNumericCharacter(AscW(e.KeyChar)))

    End Sub

    Private Sub txtMiddleName_KeyPress(ByVal sender As System.Object, _
                                       ByVal e As System.Windows.Forms.KeyPressEventArgs) _
            Handles txtMiddleName.KeyPress

        ' make sure a alpha or numeric value was entered
        e.Handled = Not (Utilities.IsAlphaCharacter(AscW(e.KeyChar)) Or Utilities.IsNumericCharacter(AscW(e.KeyChar)))

    End Sub

    Private Sub umePhone_KeyPress(ByVal sender As System.Object, _
                                  ByVal e As System.Windows.Forms.KeyPressEventArgs) _
            Handles umePhone.KeyPress

        ' make sure numeric value was entered
        e.Handled = Not Utilities.IsNumericCharacter(AscW(e.KeyChar))

    End Sub

    Private Sub umeSSN_KeyPress(ByVal sender As System.Object, _
                                ByVal e As System.Windows.Forms.KeyPressEventArgs) _
            Handles umeSSN.KeyPress

        ' make sure numeric value was entered
        e.Handled = Not Utilities.IsNumericCharacter(AscW(e.KeyChar))

    End Sub

    Private Sub cboCorporateParent_SelectedIndexChanged(ByVal sender As System.Object, _
                                                        ByVal e As System.EventArgs) _
            Handles cboCorporateParent.SelectedIndexChanged

        ' wait cursor
        Me.Cursor = Cursors.WaitCursor

        Try

            ' clear broken rules
            Me.mBrokenRules.Clear()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            ' default cursor
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub miHelpOnScreen_Click(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) _
            Handles miHelpOnScreen.Click

        ' wait cursor
        Me.Cursor = Cursors.WaitCursor

        Try

            ' show help on this screen
            SendKeys.Send("{F1}")

        Catch ex As Exception

            HandleException(ex, Me.InitialWindowTitle)

        Finally

            ' default cursor
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub miVendorHelpTopics_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) _
            Handles miVendorHelpTopics.Click

        ' wait cursor
        Me.Cursor = Cursors.WaitCursor

        Try

            ' show help contents
            Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace)

        Catch ex As Exception

            HandleException(ex, Me.InitialWindowTitle)

        Finally

            ' default cursor
            Me.Cursor = Cursors.Default

        End Try


    End Sub

    Private Sub miAboutVendor_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
            Handles miAboutVendor.Click

        ' wait cursor
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim about As WIC.Windows.Common.frmAbout = New WIC.Windows.Common.frmAbout

            about.ShowDialog()

            about.Dispose()
            about = Nothing

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally


            ' default cursor
            Me.Cursor = Cursors.Default

        End Try

    End Sub

#End Region 'end Main Form Controls

#Region " Search Group "

    ''' <summary>
    ''' A Corporate Parents radio button is selected.  Toggle search groups.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub radCorporateParent_CheckedChanged(ByVal sender As Object, _
                                                  ByVal e As System.EventArgs) _
            Handles radCorporateParent.CheckedChanged

        Try

            ' CheckedChanged also fires on the radio button being unchecked. This guard makes only
            ' the newly checked option clear the other group.
            If Me.radCorporateParent.Checked Then

                ' clear halo
                ClearHalo()

                ' clear all Owner's information search fields
                ClearOwnerSearchFields()

                ' toggle search groups
                ToggleSearchGroups(False, True)

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try

    End Sub

    ''' <summary>
    ''' An Owner's Information radio button is selected.  Toggle search groups.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub radOwnerInformation_CheckChanged(ByVal sender As Object, _
                                                 ByVal e As System.EventArgs) _
            Handles radOwnerInformation.CheckedChanged

        Try

            ' CheckedChanged also fires on uncheck. Only the newly checked radio button clears the
            ' corporate parent fields and toggles the groups.
            If Me.radOwnerInformation.Checked Then

                ' clear halo
                ClearHalo()

                ' clear all of the Corporate Parent's search fields
                ClearCorporateParentSearchFields()

                ' toggle search groups
                ToggleSearchGroups(True, False)

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try

    End Sub

#End Region 'end Search Group

#Region " Toolbar "

    ''' <summary>
    ''' A search button is selected.  Based the search type, clear the data grid, add columns to the data grid and bind the grid.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSearch_Click(ByVal sender As Object, _
                                ByVal e As System.EventArgs) _
            Handles btnSearch.Click

        ' wait cursor
        Me.Cursor = Cursors.WaitCursor

        ' The grid is cleared and its columns are added before Search and BindGrid. Binding relies
        ' on the columns for the current search type already existing.
        Try

            ' clear broken rules
            Me.mBrokenRules.Clear()

            ' clear halo
            ClearHalo()

            ' clear data grid
            ClearDataGrid()

            ' based on search type, add columns to search grid
            AddSearchColumnsToDataGrid()

            ' determine search type and set data source for search grid
            Search()

            ' bind data source to grid
            BindGrid()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            ' default cursor
            Me.Cursor = Cursors.Default

        End Try

    End Sub

#End Region 'end Toolbar

#Region " Clear Search Fields "

    ''' <summary>
    ''' Reset all of the main screen's controls.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ClearMainSearchFields()

        ' reset the VendorID edit box
        Me.umeVendorID.Text = String.Empty

        ' reset the StampNumber edit box
        Me.umeStampNumber.Text = String.Empty

        ' reset the SNAPNumber edit box
        Me.txtSNAPNumber.Text = String.Empty

        ' reset the PeerGroup list box
        Utilities.ResetListBox(Me.lstPeerGroup)

        ' reset the StoreName edit box
        Me.txtName.Text = String.Empty

        ' reset the City combobox
        Me.cboCity.SelectedIndex = -1
        ' Assigned twice because a single -1 assignment on a data-bound ComboBox can leave the
        ' previous item selected. Keep both lines.
        Me.cboCity.SelectedIndex = -1

        ' reset the County combobox
        Me.cboCounty.SelectedIndex = -1
        ' Second -1 assignment, for the same reason as the city combobox above.
        Me.cboCounty.SelectedIndex = -1

        ' reset the ZIP edit box
        Me.umeZIP.Text = String.Empty

        ' reset the Status list box
        Utilities.ResetListBox(Me.lbStatus)

    End Sub

    ''' <summary>
    ''' Reset all of the Owner's information search fields.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ClearOwnerSearchFields()

        ' reset the OwnerLastName edit box
        Me.txtLastName.Text = String.Empty

        ' reset the OwnerFirstName edit box
        Me.txtFirstName.Text = String.Empty

        ' reset the OwnerMiddleName edit box
        Me.txtMiddleName.Text = String.Empty

        ' reset the Phone edit box
        Me.umePhone.Value = DBNull.Value

        ' reset the SSN edit box
        Me.umeSSN.Value = DBNull.Value

    End Sub

    ''' <summary>
    ''' Reset the assigned Corporate Parent search field.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ClearCorporateParentSearchFields()

        ' reset the Corporate Parent combobox
        Me.cboCorporateParent.SelectedIndex = -1
        ' Second -1 assignment, for the same reason as the city combobox.
        Me.cboCorporateParent.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Reset all of the search fields.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ClearAllSearchFields()

        ' clear main search fields
        ClearMainSearchFields()

        ' clear Owner information fields
        ClearOwnerSearchFields()

        ' clear Corporate Parent combobox
        ClearCorporateParentSearchFields()

    End Sub

#End Region

End Class 'end Form Class
