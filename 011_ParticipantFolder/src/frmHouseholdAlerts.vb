' Shows one household's alerts in a grid and lets staff add, edit, delete or copy an alert into a
' health note, each gated by a permission check. On load the form picks a help file, decides from
' a permission whether protected alerts are fetched, and calls DisplayAlerts. DisplayAlerts
' fetches the alerts twice: one list keeps the full text and is cached in mAlertListItems, and the
' other gets shortened single-line text and is bound to the grid. Both lists are sorted by the
' same keys, so the grid's current row index is used to look up the matching item in
' mAlertListItems. Add, edit and delete call DisplayAlerts again afterwards so that the cache and
' the grid are rebuilt together.
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Common.ValidationHelper
Imports WIC.Common.Constants
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.ServiceAgents
Imports WIC.CertGuidedScript
Imports WIC.Participant
Imports WIC.Windows.Participant
Imports WIC.[Shared].Security

Public Class frmHouseholdAlerts

    Private mHouseholdId As String
    Private mStateWicId As String
    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal Value As String)
            mHouseholdId = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Private mSortDirection As SortDirection
    Private mSortColumn As String
    ''' <summary>
    ''' Set on load from the UPDATE permission on PROTECTED_ALERTS and passed to every
    ''' GetHouseholdAlerts call, so it must be set before the first DisplayAlerts.
    ''' </summary>
    Private mViewProtected As Boolean
    Private mUtils As WIC.Common.Utilities
    ''' <summary>
    ''' Updated on mouse-up in the grid to the current cell's row.
    ''' </summary>
    Private mRowIndex As Integer

    ''' <summary>
    ''' Builds a DataGridTableStyle mapped to "AlertListItems" in which the columns with width 0
    ''' carry data without showing it.
    ''' </summary>
    Private Sub BindAlertColumns()
        Dim tableStyle As New DataGridTableStyle
        Try
            tableStyle.RowHeadersVisible = False
            tableStyle.MappingName = "AlertListItems"

            ' Add a few columns to the table style object.
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, "MemberFirstName", "Member Name", 160, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, "ActiveDate", "Alert Date", 65, "MM/dd/yyyy", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, "AlertId", "Alert ID", 0, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, "IsProtected", "IsProtected", 0, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, "IsHousehold", "IsHousehold", 0, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, "MessageText250", "Alert Text", 500, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, "MessageText", "Alert Text", 0, "", HorizontalAlignment.Left, False)
            tableStyle.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Full-text copy of the alerts, sorted in the same order as the grid rows; edit, delete and
    ''' copy-to-note index it with dgAlerts.CurrentCell.RowIndex.
    ''' </summary>
    Private mAlertListItems As New WIC.Participant.AlertListItems


    Private Sub DisplayAlerts()

        Dim vAlertListItems As New WIC.Participant.AlertListItems
        Dim sqlFilter As String
        Dim adFilter As String
        Dim alrtList As New WIC.Participant.AlertListItems

        adFilter = String.Empty
        sqlFilter = String.Empty
        Dim tmpStr As String
        Try
            ' Two separate fetches: vAlertListItems keeps full multi-line text for editing and
            ' copying, while alrtList gets shortened single-line text for the grid.
            vAlertListItems = Instance.ParticipantServicesAgent().GetHouseholdAlerts(HouseholdId, mViewProtected)
            alrtList = Instance.ParticipantServicesAgent().GetHouseholdAlerts(HouseholdId, mViewProtected)

            If vAlertListItems.Count > 0 Then
                mAlertListItems = vAlertListItems

                tmpStr = String.Empty
                Dim alrti As New AlertListItem

                ' Each pass turns MemberFirstName into the display form "Last, First M." (the
                ' middle part only when a middle initial is present) and turns the literal two
                ' characters \n into a real line break.
                For Each alrti In vAlertListItems
                    Dim sb As New System.Text.StringBuilder
                    sb.Append(alrti.MemberLastName)
                    sb.Append(", ")
                    sb.Append(alrti.MemberFirstName)
                    ' Formatting to MM/dd/yyyy and converting back drops the time of day, so an
                    ' alert stamped at 15:30 becomes midnight of that day, and alerts on the same
                    ' day sort by name alone.
                    tmpStr = Format(alrti.ActiveDate, "MM/dd/yyyy")
                    alrti.ActiveDate = CType(tmpStr, Date)

                    If (alrti.MemberMiddleInitial IsNot Nothing AndAlso alrti.MemberMiddleInitial.Trim <> String.Empty) Then
                        sb.Append(" ")
                        sb.Append(alrti.MemberMiddleInitial)
                        sb.Append(".")
                    End If
                    alrti.MemberFirstName = sb.ToString
                    If alrti.MessageText.Length > 0 Then
                        alrti.MessageText = alrti.MessageText.Replace("\n", ControlChars.NewLine)
                    End If
                Next

                ' Same name and date handling as above, but for the grid copy: \n becomes a space
                ' so each row stays on one line.
                For Each alrti In alrtList
                    Dim sb1 As New System.Text.StringBuilder
                    sb1.Append(alrti.MemberLastName)
                    sb1.Append(", ")
                    sb1.Append(alrti.MemberFirstName)

                    If (alrti.MemberMiddleInitial IsNot Nothing AndAlso alrti.MemberMiddleInitial.Trim <> String.Empty) Then
                        sb1.Append(" ")
                        sb1.Append(alrti.MemberMiddleInitial)
                        sb1.Append(".")
                    End If
                    tmpStr = Format(alrti.ActiveDate, "MM/dd/yyyy")
                    alrti.ActiveDate = CType(tmpStr, Date)

                    alrti.MemberFirstName = sb1.ToString
                    If alrti.MessageText.Length > 0 Then
                        alrti.MessageText = alrti.MessageText.Replace("\n", " ")
                    End If
                    ' Text longer than 250 characters is cut to its first 250, trimmed and given
                    ' "...", so a grid cell holds at most 253 characters.
                    If alrti.MessageText.Length > 250 Then
                        alrti.MessageText = alrti.MessageText.Substring(0, 250).Trim & "..."
                        adFilter = alrti.MessageText
                    Else
                        If alrti.MessageText.Length > sqlFilter.Length Then
                            sqlFilter = alrti.MessageText
                        End If
                    End If
                Next

                ' Sort the household alerts by date and member name

                Dim orderedHHAlerts = (From alrtListItem As AlertListItem In alrtList _
                                 Where (True) _
                                 Order By alrtListItem.ActiveDate Descending, _
                                         alrtListItem.MemberFirstName _
                                  Select alrtListItem).ToList()

                Dim SortedCreatedList As New AlertListItems
                For Each rowObject As AlertListItem In orderedHHAlerts
                    SortedCreatedList.Add(rowObject)
                Next
                ' The sorted results are copied back into AlertListItems collections so that the
                ' grid and the cache keep the collection type.
                alrtList = SortedCreatedList

                Dim SortedAlertList = (From alrt As AlertListItem In vAlertListItems _
                        Where (True) _
                        Order By alrt.ActiveDate Descending, _
                                alrt.MemberFirstName _
                         Select alrt).ToList()

                Dim List As New AlertListItems
                For Each rowObject As AlertListItem In SortedAlertList
                    List.Add(rowObject)
                Next
                mAlertListItems = List

                dgAlerts.DataSource = alrtList
                ' Edit and delete are only enabled when at least one alert exists, because both
                ' read the current grid row.
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            Else
                ' Empty result: the cache becomes an empty sorted list, the grid is bound to the
                ' empty list, and edit and delete are disabled.
                Dim orderedHHAlerts = (From alrtListItem As AlertListItem In vAlertListItems _
                     Where (True) _
                     Order By alrtListItem.ActiveDate Descending, _
                             alrtListItem.MemberFirstName _
                      Select alrtListItem).ToList()

                Dim SortedCreatedList As New AlertListItems
                For Each rowObject As AlertListItem In orderedHHAlerts
                    SortedCreatedList.Add(rowObject)
                Next
                mAlertListItems = SortedCreatedList

                dgAlerts.DataSource = vAlertListItems
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If
            With dgAlerts
                'Resize the Datagrid columns according to the content.
                If .DataSource IsNot Nothing Then
                    .ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
                    ' Display order is Active Date, Member Name, Type, Alert Text; the date and
                    ' name columns get fixed minimum widths of 70 and 130.
                    .Columns("ActiveDate").Visible = True
                    .Columns("ActiveDate").HeaderText = "Active Date"
                    .Columns("ActiveDate").DisplayIndex = 0
                    .Columns("ActiveDate").DefaultCellStyle.Format = "MM/dd/yyyy"
                    .Columns("ActiveDate").Width = 70
                    .Columns("ActiveDate").MinimumWidth = 70

                    .Columns("MemberFirstName").Visible = True
                    .Columns("MemberFirstName").HeaderText = "Member Name"
                    .Columns("MemberFirstName").DisplayIndex = 1
                    .Columns("MemberFirstName").Width = 130
                    .Columns("MemberFirstName").MinimumWidth = 130

                    .Columns("AlertType").Visible = True
                    .Columns("AlertType").HeaderText = "Type"
                    .Columns("AlertType").DisplayIndex = 2

                    .Columns("MessageText").Visible = True
                    .Columns("MessageText").HeaderText = "Alert Text"
                    .Columns("MessageText").DisplayIndex = 3

                    .Columns("AlertId").Visible = False
                    .Columns("IsProtected").Visible = False

                    .Columns("IsHousehold").Visible = False
                    ' MessageText250 is hidden because the grid already shows MessageText, which
                    ' holds the shortened text in the bound list.
                    .Columns("MessageText250").Visible = False

                    .Columns("MemberLastName").Visible = False
                    .Columns.Remove("MemberLastName")

                    ' Mono's grid makes no column of a collection property: then there is none to hide.
                    If .Columns.Contains("FieldValues") Then
                        .Columns("FieldValues").Visible = False
                        .Columns.Remove("FieldValues")
                    End If

                    If .Columns.Contains("FieldMappings") Then
                        .Columns("FieldMappings").Visible = False
                        .Columns.Remove("FieldMappings")
                    End If

                    .Columns("MemberMiddleInitial").Visible = False
                    .Columns.Remove("MemberMiddleInitial")

                    .Columns("AbbreviatedText").Visible = False
                    .Columns.Remove("AbbreviatedText")

                    .Columns("HouseholdId").Visible = False
                    .Columns.Remove("HouseholdId")

                    .Columns("StateWicId").Visible = False
                    .Columns.Remove("StateWicId")

                    .Columns("IsFarmerMarket").Visible = False
                    .Columns.Remove("IsFarmerMarket")

                    .Columns("UpdateRecordCode").Visible = False
                    .Columns.Remove("UpdateRecordCode")

                    .Columns("CreateUserId").Visible = False
                    .Columns.Remove("CreateUserId")

                    .Columns("CreateDate").Visible = False
                    .Columns.Remove("CreateDate")

                    .Columns("ModifyUserId").Visible = False
                    .Columns.Remove("ModifyUserId")

                    .Columns("ModifyDate").Visible = False
                    .Columns.Remove("ModifyDate")

                    ' AllCells is applied first so the text column is measured at its content
                    ' width before the fit test below.
                    .Columns("MessageText").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    ' If date, name and text fit, the text column fills the rest of the grid (for
                    ' example 70 + 130 + 400 = 600 within a 700-wide grid). Otherwise it keeps its
                    ' content width and the grid scrolls sideways.
                    If (.Columns("ActiveDate").Width + _
                        .Columns("MemberFirstName").Width + _
                        .Columns("MessageText").Width) <= dgAlerts.ClientSize.Width Then
                        .Columns("MessageText").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    Else
                        .Columns("MessageText").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    End If
                End If
            End With
            dgAlerts.Refresh()
        Catch ex As Exception
            Throw ex
        Finally
            ' Only the local reference is cleared; the same items are still held by
            ' mAlertListItems.
            vAlertListItems = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs once when the form opens: chooses help, sets the icon, decides protected-alert
    ''' visibility, loads the grid, and shows or hides the editing buttons by application mode.
    ''' </summary>
    Private Sub frmAlertsListforHousehold_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Cursor = Cursors.WaitCursor
        ' Each application mode maps to a different help path under the application's base
        ' directory; any other mode leaves HelpNamespace unset.
        If Utilities.ApplicationMode = Utilities.ApplicationModeType.WIC Then
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICNet, HelpIntegration.MainExecutableModeEnum.Consug)
        ElseIf Utilities.ApplicationMode = Utilities.ApplicationModeType.WebLink Then
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICNet, HelpIntegration.MainExecutableModeEnum.Clinic)
        ElseIf Utilities.ApplicationMode = Utilities.ApplicationModeType.InfantCard Then
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICNet, HelpIntegration.MainExecutableModeEnum.Developer)
        End If
        HelpProvider1.SetHelpKeyword(Me, "Common\Alerts_List_for_Household_SCREEN.htm")
        Me.Text = "Manage Alerts"

        Dim resMgr As New ResourceManager
        Try
            Me.Icon = resMgr.GetIcon(4177D)
            ' Staff with UPDATE rights on protected alerts also receive alerts marked protected
            ' from the service.
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.UPDATE, WIC.Security.FeatureTypeEnum.PROTECTED_ALERTS) Then
                mViewProtected = True
            Else
                mViewProtected = False
            End If

            ' Called after mViewProtected is set, because DisplayAlerts passes that flag to the
            ' service.
            DisplayAlerts()

            ' Add, edit and delete appear only in WIC mode; in the other modes copy-to-note is
            ' disabled too, so the form is read-only.
            If Utilities.ApplicationMode = Utilities.ApplicationModeType.WIC Then
                btnAdd.Visible = True
                btnEdit.Visible = True
                btnDelete.Visible = True
            Else
                btnAdd.Visible = False
                btnEdit.Visible = False
                btnDelete.Visible = False
                btnCopyAlertToNote.Enabled = False
            End If


        Catch ex As Exception
            ' Load errors, including ones rethrown from DisplayAlerts, are reported with the form
            ' title as caption instead of escaping the load event.
            HandleException(ex, Me.Text)
        Finally
            resMgr = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Requires SUPERVISOR rights on ALERTS. It opens frmAddAlert with a new Alert preset to this
    ''' form's StateWicId and HouseholdId, and reloads the grid only when the dialog returns OK.
    ''' </summary>
    Private Sub AddAlert(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Cursor = Cursors.WaitCursor
        Dim myAlert As Alert
        Dim resMgr As New ResourceManager
        Dim frmAdd As New frmAddAlert
        myAlert = New Alert
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.SUPERVISOR, WIC.Security.FeatureTypeEnum.ALERTS) Then
                myAlert.StateWicId = StateWicId
                myAlert.HouseholdId = HouseholdId
                frmAdd.Alert = myAlert
                If frmAdd.ShowDialog = DialogResult.OK Then
                    DisplayAlerts()
                End If
            Else
                ' The denial text is resource string 5001 with its #MSG# placeholder replaced by
                ' resource string 5044; the edit, delete and note handlers do the same with their
                ' own strings.
                MsgBox(resMgr.GetString(5001D).Replace("#MSG#", resMgr.GetString(5044D)), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resMgr = Nothing
            myAlert = Nothing
            Cursor = Cursors.Default
            ' Disposed in Finally so the dialog is released whether it was shown, refused or
            ' failed.
            frmAdd.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Requires SUPERVISOR rights on ALERTS. It copies the selected alert from mAlertListItems into
    ''' frmEditAlert, so the dialog sees the full multi-line text rather than the shortened grid
    ''' text.
    ''' </summary>
    Private Sub EditAlert(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Cursor = Cursors.WaitCursor
        Dim resMgr As New ResourceManager
        Dim frmAdd As New frmEditAlert

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.SUPERVISOR, WIC.Security.FeatureTypeEnum.ALERTS) Then
                ' The household comes from this form, while the state WIC id comes from the
                ' selected alert.
                frmAdd.Alert.StateWicId = mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).StateWicId
                frmAdd.Alert.HouseholdId = HouseholdId
                frmAdd.Alert.ActiveDate = mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).ActiveDate
                frmAdd.Alert.AlertId = mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).AlertId
                frmAdd.Alert.IsProtected = mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).IsProtected
                frmAdd.Alert.IsHousehold = mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).IsHousehold
                frmAdd.Alert.MessageText = mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).MessageText
                If frmAdd.ShowDialog = DialogResult.OK Then
                    ' On OK the edited values are written onto the cached item, and then
                    ' DisplayAlerts fetches again and rebuilds both lists.
                    mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).ActiveDate = CType(frmAdd.Alert.ActiveDate, Date)
                    mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).MessageText = CType(frmAdd.Alert.MessageText, String)
                    mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).IsProtected = CType(frmAdd.Alert.IsProtected, Boolean)
                    mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).IsHousehold = CType(frmAdd.Alert.IsHousehold, Boolean)
                    DisplayAlerts()
                End If
            Else
                MsgBox(resMgr.GetString(5001D).Replace("#MSG#", resMgr.GetString(5045D)), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resMgr = Nothing
            Cursor = Cursors.Default
            frmAdd.Dispose()
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing the form closes it.
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Requires DELETE rights on ALERTS. After a Yes/No confirmation whose default button is No, it
    ''' deletes the selected alert through the service by its id and reloads the grid.
    ''' </summary>
    Private Sub DeleteAlert(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Cursor = Cursors.WaitCursor
        Dim resMgr As New ResourceManager
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.DELETE, WIC.Security.FeatureTypeEnum.ALERTS) Then
                If MsgBox("Are you sure you want to delete the selected alert?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                    ' The id is read from mAlertListItems at the current grid row, which relies on
                    ' the cache and the grid sharing one order.
                    Dim alertid As Integer = mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).AlertId
                    Instance.ParticipantServicesAgent().DeleteAlert(alertid)
                    DisplayAlerts()
                End If
            Else
                MsgBox(resMgr.GetString(5001D).Replace("#MSG#", resMgr.GetString(5046D)), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resMgr = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Records the current cell's row in mRowIndex after a mouse click in the grid; nothing is
    ''' recorded when no cell is current.
    ''' </summary>
    Private Sub SelectRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgAlerts.MouseUp
        Cursor = Cursors.WaitCursor
        Dim pt As Point = New Point(e.X, e.Y)

        Try

            If Not dgAlerts.CurrentCell Is Nothing Then
                mRowIndex = CType(dgAlerts.CurrentCell.RowIndex, Integer)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            pt = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Requires SUPERVISOR rights on CREATE_NOTES, then opens frmCreateHealthNote for this
    ''' household with the selected alert's full text passed as the note text.
    ''' </summary>
    Private Sub btnCopyAlertToNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyAlertToNote.Click
        Cursor = Cursors.WaitCursor
        Dim resMgr As New ResourceManager
        Try
            If Not ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.SUPERVISOR, WIC.Security.FeatureTypeEnum.CREATE_NOTES) Then
                MsgBox(resMgr.GetString(5001D).Replace("#MSG#", resMgr.GetString(5041D)), MsgBoxStyle.Exclamation, Me.Text)
                ' Exit Sub inside Try still runs the Finally block, so the cursor is restored when
                ' permission is refused.
                Exit Sub
            End If

            Dim frmCreateHealthNote As New frmCreateHealthNote

            With frmCreateHealthNote
                .StateWicId = mStateWicId
                .HouseHoldID = HouseholdId
                ' Fixed application area and note type codes are passed to the note form, together
                ' with the flag that marks the note as copied from an alert.
                .CurrentApplicationAreaCode = "20"
                .NoteType = "1"
                .CopyAlertToNotice = True
                .NoteTextPassed = mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).MessageText
                ' The dialog result does not change anything here; the note form is disposed
                ' either way.
                If .ShowDialog = DialogResult.OK Then
                End If
                Call .Dispose()
            End With

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resMgr = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
