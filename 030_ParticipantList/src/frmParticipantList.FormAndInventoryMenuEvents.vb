#Region "Imports statements"

Imports System.ComponentModel
Imports System.Text
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.Shared.Security
Imports WIC.Shared.DialogForm
Imports WIC.Windows.Calendar
Imports WIC.Participant
Imports WIC.Windows.UserControls
Imports WIC.Windows.Participant
Imports WIC.Reporting
Imports WIC.Security
Imports WIC.Windows.Security
Imports WIC.Inventory
Imports WIC.Messages.AppStateListener
Imports WIC.FoodInstruments
Imports Infragistics.Win.UltraWinGrid
Imports WIC.Shared
Imports WIC.Windows.FoodInstruments
Imports WIC.Windows.Inventory
Imports WIC.Windows.Breastfeeding
Imports WIC.Windows.CaseloadMgmt
Imports Infragistics.Win.UltraWinSchedule
Imports WIC.AgencyOutreach

#End Region

Partial Public Class frmParticipantList
  Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private variables"

#End Region

#Region "Component Designer Defined Methods"

#End Region

#Region "Events"

#Region "Control Events"


  ''' <summary>
  ''' A checkbox cell keeps its new value as an uncommitted edit until the cell loses focus, so
  ''' committing it here makes CellValueChanged fire as soon as the box is clicked.
  ''' </summary>
  Public Sub dgParticipantList_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgParticipantList.CurrentCellDirtyStateChanged
    If dgParticipantList.IsCurrentCellDirty Then
      dgParticipantList.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End If
  End Sub

  Public Sub dgParticipantList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgParticipantList.CellValueChanged
    If dgParticipantList.Columns(e.ColumnIndex).Name = "colKept" Then

      Dim cell As System.Windows.Forms.DataGridViewCheckBoxCell

      cell = dgParticipantList.Rows(e.RowIndex).Cells("colKept")
      ' The save button is only ever shown by this handler, never hidden, so it stays visible
      ' after the first checked Kept box even if every box is unchecked again.
      If btnSaveKept.Visible = False Then btnSaveKept.Visible = cell.Value

      ' Repaints the grid so the new checkbox state is drawn straight away.
      dgParticipantList.Invalidate()

    End If
  End Sub
#End Region

#Region "Form Events"


  Private Sub umeStateWicID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeStateWicID.LostFocus
    ' Add leading zeroes
    If umeStateWicID.Text.Trim() <> "" Then
      ' Pads to eight digits, so "1234" becomes "00001234"; text of eight or more characters is
      ' left as it is, and a blank field stays blank.
      umeStateWicID.Text = umeStateWicID.Text.PadLeft(8, "0")
    End If
  End Sub

  Private Sub umeHouseholdID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeHouseholdID.LostFocus
    ' Add leading zeroes
    If umeHouseholdID.Text.Trim() <> "" Then
      ' Same eight-digit padding as the State WIC ID, so "567" becomes "00000567".
      umeHouseholdID.Text = umeHouseholdID.Text.PadLeft(8, "0")
    End If
  End Sub

  ''' <summary>
  ''' Opens the missed appointments follow-up window.
  ''' </summary>
  Private Sub miMissedAppointmentsFollowup_Click( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs) _
        Handles miMissedAppointmentsFollowup.Click

    'makes the cursor a hourglass
    Me.Cursor = Cursors.WaitCursor

    ' Access needs at least the StateAgencyPartial level for missed-appointment follow-up.
    Try
      'Is the user permitted to view the missed appointments follow-up windows?
      If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.StateAgencyPartial, _
                                                             FeatureTypeEnum.MissedAppointmentsFollowUp) Then

        'creates and displays a missed appointments follow-up from object
        Dim f As frmMissedAppointments = New frmMissedAppointments()
        With f
          ' The follow-up window receives the agency and clinic ids this form currently holds.
          .AgencyId = Me.mCurrentAgencyId
          .ClinicId = Me.mCurrentClinicId
          .MinimizeBox = True
          ' Show is modeless, so the participant list stays usable while the follow-up window is
          ' open.
          .Show()
        End With

      Else
        'displays a message – indicating that the user does not have secirity access
        'to view the missed appointments follow-up window
        MsgBox(Me.mResourceManager.GetString(5001D). _
                    Replace("#MSG#", _
                            Me.mResourceManager.GetString(5015D)), _
                    MsgBoxStyle.Exclamation, _
                    InitialWindowTitle)
      End If

    Catch ex As Exception
      ' Errors go to HandleException, and the Finally block puts the cursor back in either case.
      Me.HandleException(ex, InitialWindowTitle)
    Finally
      'displays the cursor as normal
      Me.Cursor = Cursors.Default

    End Try

  End Sub

  ''' <summary>
  ''' Provides support to "X" button.
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  Private Sub miExit_Click( _
                    ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles miExit.Click
    ' Shows cursor as being busy
    Me.Cursor = Cursors.WaitCursor

    ' Both the Exit menu item and the form's Closing event call the same CloseClinicApplication
    ' shutdown.
    Try

      ' Close Clinic Application
      Me.CloseClinicApplication()


    Catch ex As Exception

      ' Handle Exception
      Me.HandleException(ex, InitialWindowTitle)

    Finally

      ' Shows Cursor as being normal
      Me.Cursor = Cursors.Default

    End Try

  End Sub

  ''' <summary>
  ''' Exactly one search mode is active at a time: each radio button enables its own group and
  ''' disables the other three.
  ''' </summary>
  Private Sub radStateWicID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radStateWicID.Click
    Try
      Me.ChangeStateWicIdControlsStatus(True)
      Me.ChangeDemographicControlsStatus(False)
      Me.ChangeHouseholdIdenabled(False)
      Me.ChangePANenabled(False)
    Catch ex As Exception
      HandleException(ex, InitialWindowTitle)
    End Try
  End Sub

  Private Sub radHouseholdID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radHouseholdID.Click
    Try
      Me.ChangeHouseholdIdenabled(True)
      Me.ChangeStateWicIdControlsStatus(False)
      Me.ChangeDemographicControlsStatus(False)
      Me.ChangePANenabled(False)
    Catch ex As Exception
      HandleException(ex, InitialWindowTitle)
    End Try

  End Sub

  Private Sub radDemographics_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radDemographics.Click
    Try
      Me.ChangeStateWicIdControlsStatus(False)
      Me.ChangeHouseholdIdenabled(False)
      Me.ChangeDemographicControlsStatus(True)
      Me.ChangePANenabled(False)

      ' Only the demographics mode calls WhereToSearchChanged after the controls are switched.
      Me.WhereToSearchChanged()
    Catch ex As Exception
      HandleException(ex, InitialWindowTitle)
    End Try
  End Sub

  Private Sub umeSocialSecurityNumber_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeSocialSecurityNumber.GotFocus
    ' Putting the caret at position 0 on focus makes typing fill the mask from its first character
    ' rather than from wherever the click landed.
    umeSocialSecurityNumber.Select(0, 0)
  End Sub


  Private Sub frmParticipantList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

    ' Shows cursor as being busy
    Me.Cursor = Cursors.WaitCursor

    ' The same shutdown call as the Exit menu item, so closing the window by any means goes
    ' through it.
    Try

      ' Close Clinic Application
      Me.CloseClinicApplication()


    Catch ex As Exception

      ' Handle Exception
      Me.HandleException(ex, InitialWindowTitle)

    Finally

      ' Shows Cursor as being normal
      Me.Cursor = Cursors.Default

    End Try

  End Sub

  Private Sub uccDateOfBirth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccDateOfBirth.KeyDown
    ' While no date is set the value is DBNull, and Up and Down are marked handled so the control
    ' does not act on them against an empty value.
    If uccDateOfBirth.Value Is DBNull.Value And (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
      e.Handled = True
    End If
  End Sub

  ''' <summary>
  ''' Opens the local agency outreach window.
  ''' </summary>
  Private Sub mnuLocalAgencyOutreach_Click( _
      ByVal sender As Object, _
      ByVal e As System.EventArgs) _
      Handles mnuLocalAgencyOutreach.Click

    Try

      'determines if the current staff member has permissions to do the local agency outreach feature
      If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.StateAgencyPartial, _
                                                             FeatureTypeEnum.LocalAgencyOutreach) Then

        'creates and displays a local agency outreach form object
        Dim f As New frmAgencyList
        ' Shown modally, so the participant list waits until the outreach list is closed.
        f.ShowDialog()

      Else 'staff member not has access to local agency outreach feature

        'displays insufficient permissions message
        MsgBox(WIC.Common.ResourceManager.GetString(5109D, _
               New String() {"access", "Local Agency Outreach"}), _
          MsgBoxStyle.Exclamation, _
          Me.Text)

      End If

    Catch ex As Exception
      ' The form's current caption is used as the title of the error message.
      Me.HandleException(ex, Me.Text)
    End Try

  End Sub

  Private Sub ParticipantListTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParticipantListTimer.Tick
    ' Refreshed on every timer tick; the date and time formats follow the current culture.
    sbpCurrentDateTime.Text = DateTime.Now.ToShortDateString & "  " & DateTime.Now.ToShortTimeString
  End Sub

  Private Sub miPartcipantInvestigationResults_Click( _
      ByVal sender As Object, _
      ByVal e As System.EventArgs) _
      Handles miPartcipantInvestigationResults.Click


    ' Turn cursor to busy
    Me.Cursor = Cursors.WaitCursor

    Try

      ' Is staff allowed to access duplicate participant investigation results
      If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.DuplicateParticipantInvestigation) Then

        ' yes, staff is allowed to access participant investigation result screen

        ' Creates a duplicate participant investigation results object and displays it
        Dim f As New WIC.Windows.Participant.frmInvestigationResults
        f.ShowDialog()

      Else

        ' staff does not have permission to access duplicate participant investigation result screen

        ' Displays appropriate permission denied message
        Dim statusString As String = mResourceManager.GetString(5001D)
        ' Unlike the other denial messages, this text is written inline instead of read from a
        ' resource.
        statusString = statusString.Replace("#MSG#", "view Duplicate Participant Investigation Results.")
        MsgBox(statusString, _
               MsgBoxStyle.Exclamation, Me.Text)

      End If

    Catch ex As Exception

      ' Handles exceptions
      HandleException(ex, InitialWindowTitle)

    Finally

      ' Turn cursor back to normal
      Me.Cursor = Cursors.Default

    End Try

  End Sub

  Private Sub miAssignedCaseload_Click( _
              ByVal sender As Object, _
              ByVal e As System.EventArgs) _
              Handles miAssignedCaseload.Click

    'Turn cursor to busy
    Me.Cursor = Cursors.WaitCursor

    Try

      ' The assigned caseload view is opened through ShowAssignedCaseload, wrapped in the same
      ' busy-cursor handling as the other menus.
      Me.ShowAssignedCaseload()

    Catch ex As Exception

      ' Handles exceptions
      HandleException(ex, InitialWindowTitle)

    Finally

      ' Turn cursor back to normal
      Me.Cursor = Cursors.Default

    End Try


  End Sub

  Private Sub miUnlockLockedHousehold_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miUnlockLockedHousehold.Click
    ' Shows cursor as being busy
    Me.Cursor = Cursors.WaitCursor

    Try
      ' The shared broken-rules collection is cleared first so rules left over from an earlier
      ' attempt are not reported again by this unlock.
      mBrokenRules.Clear()

      WIC.Windows.Participant.ContextMenu.UnlockLockedHousehold_Click(mBrokenRules, mResourceManager)

    Catch ex As Exception

      ' Handle Exception
      Me.HandleException(ex, InitialWindowTitle)

    Finally

      ' Shows Cursor as being normal
      Me.Cursor = Cursors.Default

    End Try
  End Sub

  Private Sub miBuildMasterCalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miBuildMasterCalendar.Click
    ' Unlike the other menu handlers, this one sets no busy cursor and catches no errors here.
    Me.OpenBuildMasterCalendar()
  End Sub

  Private Sub miClinicCaseLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miClinicCaseLoad.Click

    ' Shows cursor as being busy
    Me.Cursor = Cursors.WaitCursor

    Try
      Me.ShowClinicCaseLoad()

    Catch ex As Exception

      ' Handle Exception
      Me.HandleException(ex, InitialWindowTitle)

    Finally

      ' Shows Cursor as being normal
      Me.Cursor = Cursors.Default

    End Try

  End Sub

  Private Sub miCountyCaseLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCountyCaseLoad.Click
    ' Shows cursor as being busy
    Me.Cursor = Cursors.WaitCursor

    Try
      Me.ShowCountyCaseLoad()

    Catch ex As Exception

      ' Handle Exception
      Me.HandleException(ex, InitialWindowTitle)

    Finally

      ' Shows Cursor as being normal
      Me.Cursor = Cursors.Default

    End Try
  End Sub

  Private Sub miCalculateEligibleCaseLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miCalculateEligibleCaseLoad.Click
    ' Shows cursor as being busy
    Me.Cursor = Cursors.WaitCursor

    Try
      Me.ShowEstimatedEligibleCaseload()

    Catch ex As Exception

      ' Handle Exception
      Me.HandleException(ex, InitialWindowTitle)

    Finally

      ' Shows Cursor as being normal
      Me.Cursor = Cursors.Default

    End Try
  End Sub

  Private Sub miManageConsignedBreastpumps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miManageConsignedBreastpumps.Click
    Me.Cursor = Cursors.WaitCursor

    Try
      ' Read-only access is enough to open consigned breastpump management.
      If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.ManageConsignedBreastpumps) Then

        'Display the frmManageConsignedBreastpumps form
        Dim objManageConsignedBreastpumps As New frmManageConsignedBreastpumps
        objManageConsignedBreastpumps.ShowDialog()
        objManageConsignedBreastpumps.Dispose()
      Else
        MsgBox(Me.mResourceManager.GetString(5001D). _
               Replace("#MSG#", Me.mResourceManager.GetString(5115D)), _
               MsgBoxStyle.Exclamation, _
               InitialWindowTitle)
      End If
    Catch ex As Exception
      Me.HandleException(ex, InitialWindowTitle)
    Finally
      Me.Cursor = Cursors.Default
    End Try

  End Sub

  Private Sub miManageInventory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miManageInventory.Click

    ' Permission is checked before the cursor changes, so the denial message is shown without a
    ' busy cursor.
    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.ManageInventory) Then

      'turn cursor to busy
      Me.Cursor = Cursors.WaitCursor

      Try

        'create a frmManageInventory object 
        Dim inventoryForm As New frmManageInventory

        'display the form
        inventoryForm.ShowDialog()
        inventoryForm.Dispose()

      Catch ex As Exception

        ' Handles exceptions
        HandleException(ex, InitialWindowTitle)

      Finally

        ' Turn cursor back to normal
        Me.Cursor = Cursors.Default

      End Try

    Else
      'Display a message indicating inadequate permissions to view the manage inventory form
      MsgBox(mResourceManager.GetString(5001D). _
          Replace("#MSG#", "view Manage Inventory."), _
          MsgBoxStyle.OkOnly, _
          Me.Text)
    End If

  End Sub

  Private Sub miManageOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miManageOrders.Click
    'check for permission
    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.ManageOrders) Then

      'turn cursor to busy
      Me.Cursor = Cursors.WaitCursor

      Try

        'create a frmManageOrders object 
        Dim ordersForm As New frmManageOrders

        'display the form
        ordersForm.ShowDialog()

      Catch ex As Exception

        ' Handles exceptions
        HandleException(ex, InitialWindowTitle)

      Finally

        ' Turn cursor back to normal
        Me.Cursor = Cursors.Default

      End Try

    Else
      'Display a message indicating inadequate permissions to view the manage orders form
      MsgBox(mResourceManager.GetString(5001D). _
          Replace("#MSG#", "view Manage Orders."), _
          MsgBoxStyle.OkOnly, _
          Me.Text)
    End If

  End Sub

  Private Sub miBreastfeedingInventory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miBreastfeedingInventory.Click

    ' The form is created only after the permission check passes.
    If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.BreastfeedingInventory) Then

      MsgBox(mResourceManager.GetString(5001D). _
          Replace("#MSG#", "view Breastfeeding Inventory Reports."), _
          MsgBoxStyle.OkOnly, _
          Me.Text)
      Exit Sub

    End If
    Dim frm As New frmBreastfeedingInventoryReports

    'set Cursor Busy 
    Me.Cursor = Cursors.WaitCursor

    Try

      'displays the form
      frm.ShowDialog()

    Catch ex As Exception

      Throw ex

    End Try

    Me.Cursor = Cursors.Default


  End Sub

  Private Sub miManufacturerList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miManufacturerList.Click
    'check for permission
    If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.ManufacturerList) Then

      'Display a message indicating inadequate permissions to view Manufacturer List screen
      MsgBox(Me.mResourceManager.GetString(5001D). _
          Replace("#MSG#", "view Manufacturer List."), _
          MsgBoxStyle.OkOnly, _
          Me.Text)
      'return
      Exit Sub


    End If
    ' One frmManufacturer form serves several lists, and FormMode selects which one; it must be
    ' set before ShowDialog, which blocks until the dialog closes.
    Dim frm As New frmManufacturer

    'set Cursor Busy 
    Me.Cursor = Cursors.WaitCursor

    Try

      'set the form mode to ManufacturerType.Manufacturer
      frm.FormMode = ManufacturerTypeEnum.Manufacturer

      'displays the form
      frm.ShowDialog()

    Catch ex As Exception

      Throw ex

    End Try

    Me.Cursor = Cursors.Default
  End Sub

  Private Sub miManufacturerBrandList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miManufacturerBrandList.Click

    If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.ManufacturerBrandList) Then

      'Display a message indicating inadequate permissions to view ManufacturerBrandList screen
      MsgBox(Me.mResourceManager.GetString(5001D). _
          Replace("#MSG#", "view Manufacturer Brand List."), _
          MsgBoxStyle.OkOnly, _
          Me.Text)
      'return
      Exit Sub


    End If
    ' The same form, this time in brand list mode.
    Dim frm As New frmManufacturer

    'set Cursor Busy 
    Me.Cursor = Cursors.WaitCursor

    Try

      'set the form mode to ManufacturerType.ManufacturerBrand
      frm.FormMode = ManufacturerTypeEnum.ManufacturerBrand

      'displays the form
      frm.ShowDialog()

    Catch ex As Exception

      Throw ex

    End Try

    Me.Cursor = Cursors.Default

  End Sub

  Private Sub miMBTList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miMBTList.Click

    If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.ManufacturerBrandTypeList) Then

      'Display a message indicating inadequate permissions to view ManufacturerBrandTypeList screen
      MsgBox(Me.mResourceManager.GetString(5001D). _
          Replace("#MSG#", "view Manufacturer Brand Type List."), _
          MsgBoxStyle.OkOnly, _
          Me.Text)
      'return
      Exit Sub

    End If
    ' The same form, this time in brand type list mode.
    Dim frm As New frmManufacturer

    'set Cursor Busy 
    Me.Cursor = Cursors.WaitCursor

    Try

      'set the form mode to ManufacturerType.ManufacturerBrandType
      frm.FormMode = ManufacturerTypeEnum.ManufacturerBrandType

      'displays the form
      frm.ShowDialog()

    Catch ex As Exception

      Throw ex

    End Try

    Me.Cursor = Cursors.Default
  End Sub

  Private Sub miSupplierList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSupplierList.Click

    If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.SupplierList) Then

      'Display a message indicating inadequate permissions to view SupplierList screen
      MsgBox(Me.mResourceManager.GetString(5001D). _
          Replace("#MSG#", "view Supplier List."), _
          MsgBoxStyle.OkOnly, _
          Me.Text)
      'return
      Exit Sub

    End If

    ' The same form, this time in supplier list mode.
    Dim frm As New frmManufacturer

    'set Cursor Busy 
    Me.Cursor = Cursors.WaitCursor

    Try

      'set the form mode to ManufacturerType.Supplier
      frm.FormMode = ManufacturerTypeEnum.Supplier

      'displays the form
      frm.ShowDialog()

    Catch ex As Exception

      Throw ex

    End Try

    Me.Cursor = Cursors.Default

  End Sub

  Private Sub miProductList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miProductList.Click

    If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.ProductList) Then

      'Display a message indicating inadequate permissions to view ProductList screen
      MsgBox(Me.mResourceManager.GetString(5001D). _
          Replace("#MSG#", "view Product List."), _
          MsgBoxStyle.OkOnly, _
          Me.Text)
      'return
      Exit Sub

    End If

    ' The same form, this time in product list mode.
    Dim frm As New frmManufacturer

    'set Cursor Busy 
    Me.Cursor = Cursors.WaitCursor

    Try

      'set the form mode to ManufacturerType.Product
      frm.FormMode = ManufacturerTypeEnum.Product

      'displays the form
      frm.ShowDialog()

    Catch ex As Exception

      Throw ex

    End Try

    Me.Cursor = Cursors.Default
  End Sub


  Private Sub mnuBreastfeedingItemIssuanceHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miBreastfeedingItemIssuanceHistory.Click
    ' Turn cursor to busy
    Me.Cursor = Cursors.WaitCursor

    Try

      If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.BreastfeedingItemIssuanceHistory) Then
        'Create an instance of the Issuance history form
        Dim showForm As New frmIssuanceHistory
        Dim fullname As New StringBuilder
        ' Participant mode shows the issuance history for the single participant at the current
        ' row.
        showForm.Mode = IssuanceTypeEnum.Participant
        ' The grid's current row index is used directly as an index into mParticipantListItems, so
        ' the collection and the grid rows must stay in the same order.
        Me.mParticipantListItem = Me.mParticipantListItems.Item(Me.CurrentRowIndex)
        showForm.StateWicId = Me.mParticipantListItem.StateWicId
        ' The full name is built only when both first and last names are present; otherwise
        ' FullName is passed as an empty string.
        If mParticipantListItem.FirstName <> String.Empty And mParticipantListItem.LastName <> String.Empty Then
          fullname.Append(mParticipantListItem.FirstName)
          fullname.Append(" ")
          fullname.Append(mParticipantListItem.LastName)
        End If
        showForm.FullName = fullname.ToString()
        showForm.ApplicationMode = Utilities.ApplicationMode

        ' The help file is chosen by application mode; in any other mode HelpProvider1 keeps
        ' whatever namespace it already had.
        If Utilities.ApplicationMode = Utilities.ApplicationModeType.Clinic Then
          ' This sets the help namespace of this form's HelpProvider1, not of the issuance history
          ' form.
          HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC_Clinic, HelpIntegration.MainExecutableModeEnum.ClinicState)
        ElseIf Utilities.ApplicationMode = Utilities.ApplicationModeType.StateAgency Then
          HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC_Clinic, HelpIntegration.MainExecutableModeEnum.StateAgencyState)
        ElseIf Utilities.ApplicationMode = Utilities.ApplicationModeType.CallCenter Then
          HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC_Clinic, HelpIntegration.MainExecutableModeEnum.CallCenter)
        End If

        ' The topic path is relative to the help file, not to the application folder.
        showForm.HelpProvider = "Common\Breastfeeding_Item_Issuance_History_SCREEN.htm"
        'Display instance of the Issuance History screen. 
        showForm.Show()
      Else
        'Show permission denied message

        MsgBox(Me.mResourceManager.GetString(5001D). _
               Replace("#MSG#", Me.mResourceManager.GetString(5012D)), _
               MsgBoxStyle.Exclamation, _
               InitialWindowTitle)

      End If


    Catch ex As Exception

      ' Handles exceptions
      HandleException(ex, InitialWindowTitle)

    Finally

      ' Turn cursor back to normal
      Me.Cursor = Cursors.Default

    End Try


  End Sub


  Private Sub miLocationList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miLocationList.Click

    'if user does not have a permission to view this form then display the permission denied message
    If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.LocationList) Then

      'Display a message indicating inadequate permissions to view LocationList screen
      MsgBox(Me.mResourceManager.GetString(5001D). _
          Replace("#MSG#", "view Location List."), _
          MsgBoxStyle.OkOnly, _
          Me.Text)
      'return
      Exit Sub

    End If

    'set Cursor Busy 
    Me.Cursor = Cursors.WaitCursor

    Dim f As New frmManufacturer

    Try

      ' The same form, this time in location list mode.
      f.FormMode = ManufacturerTypeEnum.Location
      f.ShowDialog()

    Catch ex As Exception

      ' Handles exceptions
      HandleException(ex, Me.Text)

    Finally
      ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
      ' whether the dialog closes normally or fails.
      f.Dispose()
      Me.Cursor = Cursors.Default

    End Try

  End Sub

  Private Sub miDirectShipManagement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miDirectShipManagement.Click
    Me.Cursor = Cursors.WaitCursor

    Try

      ' The partial-access check runs first so staff holding it get the editable form; staff who
      ' have only read-only access fall through to the ViewOnly form.
      If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.StateAgencyPartial, FeatureTypeEnum.ManageDirectShipment) Then

        Dim objDirectShipItemRedemption As New frmDirectShipmentItemRedemption
        ' ViewOnly False gives the editable form; only staff with partial access or higher reach
        ' this branch.
        objDirectShipItemRedemption.ViewOnly = False
        ' The help file path is one folder above the application base directory.
        objDirectShipItemRedemption.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\stateofc.chm"
        objDirectShipItemRedemption.ShowDialog()

      ElseIf ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.ManageDirectShipment) Then

        Dim directShipItemRedemptionViewOnlyForm As New frmDirectShipmentItemRedemption
        directShipItemRedemptionViewOnlyForm.ViewOnly = True
        ' The view-only form uses the same help file as the editable one.
        directShipItemRedemptionViewOnlyForm.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\stateofc.chm"
        directShipItemRedemptionViewOnlyForm.ShowDialog()

      Else
        MsgBox(Me.mResourceManager.GetString(5001D). _
               Replace("#MSG#", Me.mResourceManager.GetString(5124D)), _
               MsgBoxStyle.Exclamation, _
               InitialWindowTitle)

      End If

    Catch ex As Exception

      ' Handles exceptions
      Me.HandleException(ex, InitialWindowTitle)

    Finally

      ' Turn cursor back to normal
      Me.Cursor = Cursors.Default

    End Try


  End Sub
#End Region
#End Region

#Region "Methods & Functions"

  ''' <summary>
  ''' When a new data source is bound, the stored previous row index is reset to the grid's current
  ''' row.
  ''' </summary>
  Private Sub dgParticipantList_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgParticipantList.DataSourceChanged

    'set mPrevous Row index
    mPreviousRowIndex = Me.CurrentRowIndex

  End Sub
#End Region

End Class
