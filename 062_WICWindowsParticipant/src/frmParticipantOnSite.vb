' Runs the household's on-site check-in dialog: a grid lists the household's members with a check
' box each, and OK sends each row's checked or unchecked state to the participant service. For
' each checked member, external-update rules are applied first when they are enabled: a duplicate
' check, then automatic updates, then updates that need approval, each with its own confirmation
' prompt. After toggling, the member named by StateWicId gets alert and CPA review dialogs.
' HouseholdId and StateWicId must be set before the form loads, because loading fills the grid and
' the title from them.
Imports WIC.ServiceAgents
Imports WIC.Common
Imports WIC.Shared.Security
Imports WIC.Common.Enums

Public Class frmParticipantOnSite
    Inherits DRALENIA.BPDS.Windows.Forms.Form


    Private Const MESSAGE_BOX_TITLE As String = "Real Time External Update"

    ''' <summary>
    ''' Member whose grid row is preselected at load; only this member's OnPremisesDate and
    ''' ExternalId are updated, and only this member gets the alert and CPA review dialogs.
    ''' </summary>
    Private _stateWicId As String
    Private _externalId As String
    Private _agencyId As String
    Private _serviceSiteId As String
    ''' <summary>
    ''' Set by btnOK_Click for the StateWicId member: Now when that row is checked, Nothing when
    ''' unchecked.
    ''' </summary>
    Private _onPremisesDate As Date
    ''' <summary>
    ''' Household whose members fill the grid and whose ID prefixes the window title.
    ''' </summary>
    Private _householdId As String
    Private _utils As WIC.Common.Utilities
    ''' <summary>
    ''' Created when needed and set back to Nothing in each Finally block, so it exists only during
    ''' Load and during an OK click.
    ''' </summary>
    Private _resourceManager As WIC.Common.ResourceManager
    ''' <summary>
    ''' Holds the time the form loaded, not a timer object; btnOK_Click ignores clicks that come
    ''' less than 300 ms after this.
    ''' </summary>
    Private _timer As Date

#Region " Accessors "

    Public Property StateWicId() As String
        Get
            Return Me._stateWicId
        End Get
        Set(ByVal Value As String)
            Me._stateWicId = Value
        End Set
    End Property

    Public Property OnPremisesDate() As Date
        Get
            Return Me._onPremisesDate
        End Get
        Set(ByVal Value As Date)
            Me._onPremisesDate = Value
        End Set
    End Property

    Public Property HouseholdId() As String
        Get
            Return Me._householdId
        End Get
        Set(ByVal Value As String)
            Me._householdId = Value
        End Set
    End Property

    ''' <summary>
    ''' Replaced by the LowDCN value after a duplicate scenario for the StateWicId member is saved
    ''' successfully.
    ''' </summary>
    Public Property ExternalId() As String
        Get
            Return Me._externalId
        End Get
        Set(ByVal Value As String)
            Me._externalId = Value
        End Set
    End Property

    Public Property AgencyID() As String
        Get
            Return Me._agencyId
        End Get
        Set(ByVal Value As String)
            Me._agencyId = Value
        End Set
    End Property

    Public Property ServiceSiteID() As String
        Get
            Return Me._serviceSiteId
        End Get
        Set(ByVal Value As String)
            Me._serviceSiteId = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Handles OK by going through every grid row in order and calling ToggleOnSite for each, with
    ''' a timestamp for checked rows and an empty date for unchecked rows. A checked row can be
    ''' skipped entirely, with no toggle, when the user cancels a prompt or the duplicate result is
    ''' 1. A WebException stops the loop and leaves the dialog open; other exceptions from the
    ''' external-update steps are shown, and that row is still toggled.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Dim dtPenalty As System.TimeSpan
        Dim staffAgencyId As String
        Dim staffServiceSiteId As String
        Dim ccd As Integer
        Dim _dateTime As Date
        Dim locationName As String
        Dim currentParticipant As New WIC.Participant.Participant
        Dim memberAlerts As New WIC.Participant.Alerts
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Ticks are 100 ns each, so a gap of 2,000,000 ticks is 200 ms; that is under 300, so
            ' the click does nothing and the form stays open.
            dtPenalty = New TimeSpan(Now.Ticks - _timer.Ticks)
            If dtPenalty.TotalMilliseconds > 300 Then
                ' Load cleared the resource manager in its Finally block, so it is created again
                ' here before the permission messages need it.
                _resourceManager = New WIC.Common.ResourceManager
                For Each row As DataGridViewRow In dgParticipant.Rows
                    Dim memberStateWicId As String = CType(row.DataBoundItem, WIC.Participant.MemberListItem).StateWicId
                    ' Column 0 is the OnSite check box column that LoadGrid inserts.
                    If row.Cells(0).Value = True Then
                        Dim member As WIC.Participant.Member = Instance.ParticipantServicesAgent().GetMember(memberStateWicId)
                        Dim memberExternalId As String = member.ExternalID
                        Try
                            ' All duplicate and external-update handling is skipped when this
                            ' business rule is off; the row is then toggled directly.
                            If WIC.LocalCache.BusinessRules.IsExternalUpdatesEnabled Then

                                Dim AutoUpdate As WIC.Participant.VelvirexUpdateData
                                Dim DupData As WIC.Participant.VelvirexDupData
                                DupData = Instance.ParticipantServicesAgent().DetermineSDUP(memberExternalId)



                                ' Only results 0 to 4 do anything here; 5 and any other value fall
                                ' through to the automatic-update lookup.
                                Select Case DupData.SDUPresult
                                    Case 0
                                        Dim confirmmsg As MsgBoxResult = MsgBox("The External ID for this " & member.StateWicId & " Participant will be changed to " & DupData.LowDCN & vbNewLine & _
                                                                         "because the old value, " & DupData.HighDCN & ", was identified as a duplicate record.", MsgBoxStyle.OkCancel, MESSAGE_BOX_TITLE)
                                        If confirmmsg = MsgBoxResult.Cancel Then
                                            ' Cancelling skips every later step for this row,
                                            ' including ToggleOnSite, so the member's on-site
                                            ' state stays as it was.
                                            Continue For 'should skip processing this participant
                                        End If
                                        DupData.StateWicID = memberStateWicId
                                        Dim bUpdated As Boolean = Instance.ParticipantServicesAgent().SaveDupScenerio1(DupData)
                                        If Not bUpdated Then
                                            MsgBox("The change failed to execute correctly.", MsgBoxStyle.OkOnly, MESSAGE_BOX_TITLE)
                                        Else
                                            ' The new ID is used for the automatic-update lookup
                                            ' below, so those updates are fetched for LowDCN and
                                            ' not for the old value.
                                            memberExternalId = DupData.LowDCN
                                            If CType(row.DataBoundItem, WIC.Participant.MemberListItem).StateWicId = Me._stateWicId Then
                                                Me._externalId = DupData.LowDCN
                                            End If
                                        End If

                                    Case 1
                                        ' OK saves the scenario and Cancel does nothing, but both
                                        ' answers end with Continue For below, so this row is
                                        ' never toggled or updated.
                                        Dim confirmmsg As MsgBoxResult = MsgBox("The record you are attempting to open is a duplicate, this record will be closed." & vbNewLine & _
                                                                        "You should locate the correct record by searching for # " & DupData.LowDCN & " " & DupData.LowName & ".", MsgBoxStyle.OkCancel, MESSAGE_BOX_TITLE)
                                        If confirmmsg = MsgBoxResult.Ok Then
                                            DupData.StateWicID = memberStateWicId
                                            DupData.RestoreToAgencyID = member.AgencyId
                                            DupData.RestoreToServiceSiteID = member.ClinicId
                                            Dim bUpdated As Boolean = Instance.ParticipantServicesAgent().SaveDupScenerio2(DupData)
                                            If Not bUpdated Then
                                                MsgBox("The change failed to execute correctly.", MsgBoxStyle.OkOnly, MESSAGE_BOX_TITLE)
                                            Else
                                                memberExternalId = DupData.LowDCN
                                                If CType(row.DataBoundItem, WIC.Participant.MemberListItem).StateWicId = Me._stateWicId Then
                                                    Me._externalId = DupData.LowDCN
                                                End If
                                            End If
                                        End If
                                        Continue For
                                    Case 2
                                        Dim confirmmsg As MsgBoxResult = MsgBox("External ID, " & DupData.HighDCN & ", will be fully restored to the " & DupData.RestoreToClinic & ".", MsgBoxStyle.OkCancel, MESSAGE_BOX_TITLE)
                                        If confirmmsg = MsgBoxResult.Cancel Then
                                            Continue For 'should skip processing this participant
                                        End If
                                        ' Unlike cases 0 and 1, a successful save here leaves
                                        ' memberExternalId and the form's ExternalId as they were.
                                        Dim bUpdated As Boolean = Instance.ParticipantServicesAgent().SaveUnDupScenerio1(DupData)
                                        If Not bUpdated Then
                                            MsgBox("The change failed to execute correctly.", MsgBoxStyle.OkOnly, MESSAGE_BOX_TITLE)

                                        End If

                                    Case 3
                                        Dim confirmmsg As MsgBoxResult = MsgBox("External ID, " & DupData.HighDCN & ", will be returned to the " & DupData.RestoreToClinic & ".", MsgBoxStyle.OkCancel, MESSAGE_BOX_TITLE)
                                        If confirmmsg = MsgBoxResult.Cancel Then
                                            Continue For 'should skip processing this participant
                                        End If
                                        Dim bUpdated As Boolean = Instance.ParticipantServicesAgent().SaveUnDupScenerio2(DupData)
                                        If Not bUpdated Then
                                            MsgBox("The change failed to execute correctly.", MsgBoxStyle.OkOnly, MESSAGE_BOX_TITLE)
                                        End If

                                    Case 4
                                        ' Only a notice; processing goes on to the
                                        ' automatic-update step with the unchanged ID.
                                        MsgBox("The Common Area was unavailable for the SDUP determination.", MsgBoxStyle.OkOnly, MESSAGE_BOX_TITLE)
                                    Case 5  'no duplicate occured so nothing happens
                                End Select


                                ' Uses memberExternalId, which may have been replaced in case 0.
                                AutoUpdate = Instance.ParticipantServicesAgent().GetAutomaticExternalUpdateData(memberExternalId)
                                If AutoUpdate.AreThereAutomaticUpdates Then

                                    ' MsgBox returns a MsgBoxResult; it is compared with
                                    ' DialogResult.Cancel, which has the same underlying value 2.
                                    Dim confirmResult As DialogResult = MsgBox(AutoUpdate.DescriptionForAutomaticUpdates, MsgBoxStyle.OkCancel, MESSAGE_BOX_TITLE)
                                    If confirmResult = System.Windows.Forms.DialogResult.Cancel Then
                                        Continue For 'should skip processing this participant
                                    End If

                                    ' A failed save is only reported; the approval step and the
                                    ' toggle still run.
                                    Dim bUpdate As Boolean = Instance.ParticipantServicesAgent().SaveAutomaticExternalUpdates(AutoUpdate)
                                    If Not bUpdate Then
                                        MsgBox("The update failed to execute correctly.", MsgBoxStyle.OkOnly, MESSAGE_BOX_TITLE)

                                    End If

                                End If

                                ' Checked separately from automatic updates, so a member can get
                                ' both prompts in turn, or only this one.
                                If AutoUpdate.AreThereApprovalUpdates Then

                                    Dim discrepancyForm As New frmExternalUpdateDiscrepancy(AutoUpdate)
                                    Dim approvalResult As DialogResult = discrepancyForm.ShowDialog
                                    discrepancyForm.Dispose()
                                    ' Cancel skips this row, No rejects the updates, and any other
                                    ' result approves them.
                                    If approvalResult = System.Windows.Forms.DialogResult.Cancel Then
                                        Continue For 'should skip processing this participant
                                    ElseIf approvalResult = System.Windows.Forms.DialogResult.No Then
                                        Dim bRejected As Boolean = Instance.ParticipantServicesAgent().RejectExternalUpdates(AutoUpdate)
                                        If Not bRejected Then
                                            MsgBox("The update failed to execute correctly.", MsgBoxStyle.OkOnly, MESSAGE_BOX_TITLE)

                                        End If
                                        ' A first rejection falls through, and the member is still
                                        ' toggled on site; a repeat rejection skips the toggle for
                                        ' this row.
                                        If AutoUpdate.RejectedBefore Then
                                            MsgBox("This is the second time the update was rejected. The discrepancy must be addressed before the record can be opened. Call the WIC help desk for assistence.", MsgBoxStyle.OkOnly, MESSAGE_BOX_TITLE)
                                            Continue For
                                        End If
                                    Else
                                        Dim bApprove As Boolean = Instance.ParticipantServicesAgent().SaveApprovalExternalUpdates(AutoUpdate)
                                        If Not bApprove Then
                                            MsgBox("The update failed to execute correctly.", MsgBoxStyle.OkOnly, MESSAGE_BOX_TITLE)

                                        End If

                                    End If

                                End If


                            End If


                        Catch low As Net.WebException
                            ' Rethrown so the outer handler reports it; this ends the loop, so
                            ' later rows are not toggled and DialogResult is not set to OK.
                            Throw
                        Catch ex As Exception
                            MsgBox("An error occurred during the communication with the Common Area: " + ex.ToString, MsgBoxStyle.OkOnly, MESSAGE_BOX_TITLE)
                        End Try

                        ' A checked row gets the current time; an unchecked row below gets
                        ' Nothing, which is Date.MinValue.
                        _dateTime = Now
                        If CType(row.DataBoundItem, WIC.Participant.MemberListItem).StateWicId = Me._stateWicId Then
                            OnPremisesDate = Now
                        End If
                    Else
                        _dateTime = Nothing
                        If CType(row.DataBoundItem, WIC.Participant.MemberListItem).StateWicId = Me._stateWicId Then
                            OnPremisesDate = Nothing
                        End If
                    End If
                    staffAgencyId = ApplicationManager.CurrentStaffMember.Location.AgencyId
                    staffServiceSiteId = ApplicationManager.CurrentStaffMember.Location.ClinicId
                    ' Builds the location sent with the toggle from the logged-in staff member's
                    ' agency and clinic, joined by a hyphen.
                    locationName = staffAgencyId & "-" & staffServiceSiteId
                    ' The date goes as a 14-character string with month, day, four-digit year and
                    ' 24-hour time and no separators; an unchecked row sends the minimum date in
                    ' that format.
                    ccd = Instance.ParticipantServicesAgent().ToggleOnSite(memberStateWicId, _dateTime.ToString("MMddyyyyHHmmss"), locationName)
                    ' The follow-up dialogs run only for the StateWicId member, whether that row
                    ' was checked or not.
                    If CType(row.DataBoundItem, WIC.Participant.MemberListItem).StateWicId = Me._stateWicId Then
                        ' A positive result from ToggleOnSite opens the member alerts dialog,
                        ' provided the staff member can read the alert summary.
                        If ccd > 0 Then
                            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Read, WIC.Security.FeatureTypeEnum.ParticipantAlertsSummary) Then
                                Dim frm As New frmMemberAlerts()
                                ' The same list is fetched twice, so AlertListItems and
                                ' TempAlertListItems start out as separate results.
                                frm.AlertListItems() = Instance.ParticipantServicesAgent().GetMemberAlerts(memberStateWicId, HouseholdId)
                                frm.TempAlertListItems() = Instance.ParticipantServicesAgent().GetMemberAlerts(memberStateWicId, HouseholdId)
                                frm.ShowDialog()
                                frm.Dispose()
                            Else
                                MsgBox(_resourceManager.GetString(5001).Replace("#MSG#", _resourceManager.GetString(5048)), MsgBoxStyle.Exclamation, Me.Text)
                            End If
                        End If

                        'R87	10/1/2009	5.5.1	System must display the MA030 Participant CPA Review Screen when a Participant is toggled on site, if there are CPA review questions needing reviewed.
                        ' review the member alerts
                        If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Read, WIC.Security.FeatureTypeEnum.CriticalParticipantAlertsSummary) Then
                            ' Builds CPA review alerts from the full participant record; the
                            ' review form opens only when there is at least one alert.
                            currentParticipant = Instance.ParticipantServicesAgent().GetParticipant(memberStateWicId)
                            If Not currentParticipant.Member Is Nothing Then
                                Dim review As New CpaReview(currentParticipant)
                                memberAlerts = review.GetAlerts()
                                If memberAlerts.Count > 0 Then
                                    Dim CpaReviewForm As New frmCpaReview
                                    With CpaReviewForm
                                        .Alerts = memberAlerts
                                        .ShowDialog()
                                        .Dispose()
                                    End With
                                End If

                            End If
                        Else
                            MsgBox(_resourceManager.GetString(5001).Replace("#MSG#", _resourceManager.GetString(5049)), MsgBoxStyle.Exclamation, Me.Text)

                        End If

                    End If
                Next
                ' Reached only when the click passed the 300 ms check and no exception escaped;
                ' setting OK closes the modal dialog.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Runs on every path, including the early return of a too-soon click, and puts the
            ' cursor back.
            _resourceManager = Nothing
            currentParticipant = Nothing
            memberAlerts = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        ' Disposes the form without setting DialogResult and without saving any check box changes.
        Dispose()
    End Sub

    ''' <summary>
    ''' Records the load time for the OK-click check, sets the icon and a title that starts with the
    ''' household ID, and builds the grid.
    ''' </summary>
    Private Sub frmToggleAppOnSite_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor

        ' Points the help provider at a help file found relative to the application's base
        ' directory.
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Clinic.chm"
        Try
            _timer = Now
            _resourceManager = New WIC.Common.ResourceManager
            Me.Icon = _resourceManager.GetIcon(4004)
            Me.Text = "HH ID: " & _householdId & "   " & Me.Text
            LoadGrid()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            _resourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Adds an unbound OnSite check box column at index 0, with a select-all check box over its
    ''' header, and then the read-only bound columns. It binds a filtered member list and presets
    ''' each row's check box from its existing on-premises time. The StateWicId member is always
    ''' checked and selected.
    ''' </summary>
    Private Sub LoadGrid()
        'insert a new checkbox column for Participant selection
        Dim checkboxColumn As New DataGridViewCheckBoxColumn
        checkboxColumn.HeaderText = "OnSite"
        checkboxColumn.Width = 70
        checkboxColumn.ReadOnly = False
        ' The column is inserted at index 0 because btnOK_Click and CheckedChanged read and write
        ' Cells(0).
        dgParticipant.Columns.Insert(0, checkboxColumn)

        ' GET THE LOCATION OF THE column header cell and offset its position
        ' to account for the displaying the image
        Dim imageRectf As Rectangle = dgParticipant.GetCellDisplayRectangle(0, -1, True)
        ' Moves the header check box off the cell's top-left corner: 28 px right and 5 px down,
        ' and then a quarter of the cell width further right.
        imageRectf.Offset(28, 5)
        ' Width / 4 is a Double and the sum is rounded into an Integer; a 70 px column starting at
        ' X 0 gives 28 + 17.5 = 45.5, which rounds to 46.
        imageRectf.X = imageRectf.Location.X + (imageRectf.Width / 4)
        checkboxHeader = New CheckBox()
        checkboxHeader.Name = "checkboxHeader"
        checkboxHeader.Size = New Size(18, 18)

        ' Place the check box in the header cell.

        checkboxHeader.Location = imageRectf.Location
        AddHandler checkboxHeader.CheckedChanged, AddressOf CheckedChanged

        'add check box to the grid
        dgParticipant.Controls.Add(checkboxHeader)

        Dim columnStateWicId As New DataGridViewTextBoxColumn
        columnStateWicId.HeaderText = "State WIC ID"
        columnStateWicId.DataPropertyName = "StateWicId"
        columnStateWicId.ReadOnly = True

        Dim columnLastName As New DataGridViewTextBoxColumn
        columnLastName.HeaderText = "Last Name"
        columnLastName.DataPropertyName = "MemberLastName"
        columnLastName.ReadOnly = True

        Dim columnFirstName As New DataGridViewTextBoxColumn
        columnFirstName.HeaderText = "First Name"
        columnFirstName.DataPropertyName = "MemberFirstName"
        columnFirstName.ReadOnly = True

        Dim columnWicCategory As New DataGridViewTextBoxColumn
        columnWicCategory.HeaderText = "WIC Category"
        columnWicCategory.DataPropertyName = "Description"
        columnWicCategory.ReadOnly = True

        dgParticipant.Columns.Add(columnStateWicId)
        dgParticipant.Columns.Add(columnLastName)
        dgParticipant.Columns.Add(columnFirstName)
        dgParticipant.Columns.Add(columnWicCategory)

        dgParticipant.AllowUserToAddRows = False
        ' With AutoGenerateColumns False, only the columns added above are shown, bound by their
        ' DataPropertyName values.
        dgParticipant.AutoGenerateColumns = False

        Dim members As New WIC.Participant.MemberListItems
        members = Instance.ParticipantServicesAgent().GetMemberListItems(_householdId)

        Dim memberListItemsNew As New WIC.Participant.MemberListItems
        For Each member As WIC.Participant.MemberListItem In members

            Dim bAdd As Boolean = True
            ' A child is dropped when the fifth birthday is today or already past; for example,
            ' someone born five years ago today is excluded.
            If member.WicStatus = WicStatusCode.Child Then
                If DateTime.Today >= member.DateOfBirth.AddYears(5) Then
                    bAdd = False
                Else
                    Dim cert As WIC.Participant.Certification = Nothing

                    Dim tempParticipant As New WIC.Participant.Participant
                    tempParticipant = Instance.ParticipantServicesAgent().GetParticipant(member.StateWicId)

                    If Not tempParticipant Is Nothing AndAlso Not tempParticipant.Certifications Is Nothing AndAlso _
                      tempParticipant.Certifications.Count > 0 Then
                        ' The sort is descending by CertificationId, so Item(0) is the
                        ' certification with the highest ID.
                        tempParticipant.Certifications.Sort("CertificationId", DRALENIA.BPDS.DataAccess.SortDirection.Descending)

                        cert = tempParticipant.Certifications.Item(0)
                        ' Only a non-blank termination reason equal to "0" hides the child; a
                        ' blank or any other code keeps the row.
                        If cert.TerminationReasonCode.Trim().Length > 0 Then
                            If cert.TerminationReasonCode = "0" Then
                                bAdd = False
                            End If
                        End If
                    End If
                End If
            End If

            If bAdd Then
                memberListItemsNew.Add(member)
            End If
        Next
        dgParticipant.DataSource = memberListItemsNew

        For Each r As DataGridViewRow In dgParticipant.Rows
            ' A row is pre-checked when the member already has an on-premises time other than the
            ' default date.
            If CType(r.DataBoundItem, WIC.Participant.MemberListItem).OnPremisesDTTM <> Nothing Then
                r.Cells(0).Value = True
            Else
                r.Cells(0).Value = False
            End If

            If CType(r.DataBoundItem, WIC.Participant.MemberListItem).StateWicId = Me._stateWicId Then
                ' The selection is cleared first so the StateWicId member's row ends up as the
                ' only selected row.
                dgParticipant.ClearSelection()
                ' The household's current member is always checked on load, even when no
                ' on-premises time was recorded.
                r.Cells(0).Value = True
                r.Selected = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies the header check box state into column 0 of every row, so one click checks or
    ''' unchecks all members.
    ''' </summary>
    Private Sub CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles checkboxHeader.CheckedChanged
        Dim headerBox As CheckBox = DirectCast(sender, CheckBox)
        Dim grid As DataGridView = DirectCast(headerBox.Parent, DataGridView)
        For Each r As DataGridViewRow In grid.Rows
            r.Cells(0).Value = headerBox.Checked
        Next
        ' Commits any pending cell edit so the grid's current cell does not keep an uncommitted
        ' value that differs from the new state.
        grid.EndEdit()
    End Sub


End Class
