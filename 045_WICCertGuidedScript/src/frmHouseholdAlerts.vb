' Shows a household's alerts in a grid and lets staff add, edit, delete or copy an alert into a
' note. On load the form sets help and icon, reads the staff member's protected-alert permission
' into mViewProtected, then calls DisplayAlerts. DisplayAlerts fetches the alerts from the
' participant service and builds two lists sorted the same way: the grid's list, with single-line,
' truncated text, and mAlertListItems, with full multi-line text. Each button handler checks a
' permission, reads the selected alert from mAlertListItems by the grid's current row index and,
' after a change, calls DisplayAlerts again to refetch and rebind. HouseholdId and StateWicId are
' read by the fetch and by new alerts, so the caller sets them before the form loads.
Imports System.Text
Imports WIC.Common
Imports WIC.Security
Imports WIC.Participant
Imports WIC.Windows.Common
Imports WIC.Utilities
Imports WIC.Windows.Participant
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports DRALENIA.BPDS.Windows.Forms
Imports ResMgr = WIC.Common.ResourceManager

Public Class frmHouseholdAlerts

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private mHouseholdId As String
    Private mStateWicId As String
    Private mSortDirection As DRALENIA.BPDS.DataAccess.SortDirection
    Private mSortColumn As String
    ''' <summary>
    ''' Set by the Load handler from the View Protected Alerts permission before the first fetch,
    ''' and passed to GetHouseholdAlerts on every fetch.
    ''' </summary>
    Private mViewProtected As Boolean
    Private mUtils As Common.Utilities
    ''' <summary>
    ''' Row index of the grid's current cell as of the last mouse-up in the grid.
    ''' </summary>
    Private mRowIndex As Integer

    ''' <summary>
    ''' Full-text alerts held in the same order as the grid rows, so that a grid row index picks the
    ''' matching alert; each DisplayAlerts call replaces this list.
    ''' </summary>
    Private mAlertListItems As New AlertListItems


    ''' <summary>
    ''' Household whose alerts are fetched; it is also given to new, edited and copied alerts.
    ''' </summary>
    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal Value As String)
            mHouseholdId = Value
        End Set
    End Property

    ''' <summary>
    ''' Given to new alerts and to the note form; an edited alert takes its StateWicId from the
    ''' selected list item instead.
    ''' </summary>
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Private Sub BindAlertColumns()

    End Sub

    ''' <summary>
    ''' Refetches the household's alerts and binds them to the grid. In the grid's list the text is
    ''' flattened and cut to 250 characters. The matching full-text list goes into mAlertListItems.
    ''' </summary>
    Private Sub DisplayAlerts()
        Dim alertsList As New AlertListItems
        Dim sortedAlertListItems As New AlertListItems
        Dim truncatedText As String = String.Empty
        Dim fullText As String = String.Empty
        Try

            ' The result depends on mViewProtected, so this must run after the Load handler has
            ' set it.
            alertsList = ServiceAgents.Instance.ParticipantServicesAgent.GetHouseholdAlerts(HouseholdId, mViewProtected)

            ' Edit and Delete are enabled only when at least one alert came back.
            If (alertsList.Count > 0) Then

                mAlertListItems = alertsList

                Dim alertItem As New AlertListItem
                ' The grid's list is built from this copy, while the loop below works on the list
                ' that ends up in mAlertListItems.
                sortedAlertListItems = alertsList.Copy
                ' Builds the full-text entries: the display name goes into MemberFirstName and
                ' line breaks are restored for the edit and note forms.
                For Each alertItem In alertsList
                    Dim fullName As New StringBuilder
                    fullName.Append(alertItem.MemberLastName)
                    fullName.Append(", ")
                    fullName.Append(alertItem.MemberFirstName)

                    'append middle initial if it exists
                    If Not alertItem.MemberMiddleInitial Is Nothing AndAlso Not (alertItem.MemberMiddleInitial.Trim = String.Empty) Then
                        fullName.Append(" ")
                        fullName.Append(alertItem.MemberMiddleInitial)
                        fullName.Append(".")
                    End If
                    ' For example, last name Smith, first name Ann and middle initial J give
                    ' "Smith, Ann J.". A blank or whitespace-only initial gives "Smith, Ann".
                    alertItem.MemberFirstName = fullName.ToString()

                    'replace \n literal with vbcrlf
                    If alertItem.MessageText.Length > 0 Then
                        ' "\n" here is the two characters backslash and n, as VB strings have no
                        ' escapes; each one becomes a real CR/LF.
                        alertItem.MessageText = alertItem.MessageText.Replace("\n", vbCrLf)
                    End If
                Next


                ' Builds the grid entries the same way, but turns "\n" into a space so each alert
                ' shows on one line.
                For Each alertItem In sortedAlertListItems
                    Dim fullName As New StringBuilder
                    fullName.Append(alertItem.MemberLastName)
                    fullName.Append(", ")
                    fullName.Append(alertItem.MemberFirstName)
                    'append middle initial if it exists
                    If Not alertItem.MemberMiddleInitial Is Nothing AndAlso Not (alertItem.MemberMiddleInitial.Trim = String.Empty) Then
                        fullName.Append(" ")
                        fullName.Append(alertItem.MemberMiddleInitial)
                        fullName.Append(".")
                    End If
                    alertItem.MemberFirstName = fullName.ToString()
                    'replace \n literal with space
                    If alertItem.MessageText.Length > 0 Then
                        alertItem.MessageText = alertItem.MessageText.Replace("\n", " ")
                    End If
                    ' Caps the grid text. A 300-character message keeps its first 250 characters,
                    ' is trimmed, and gets "..." added, for at most 253 characters. Messages of
                    ' 250 characters or fewer are left whole.
                    If alertItem.MessageText.Length > 250 Then
                        alertItem.MessageText = alertItem.MessageText.Substring(0, 250).Trim + "..."
                        truncatedText = alertItem.MessageText
                    Else
                        fullText = alertItem.MessageText
                    End If
                Next
                ' Newest ActiveDate first. Ties go by MemberFirstName, which by now holds the full
                ' "Last, First M." name, so they sort by last name.
                Dim copyAlertsList = (From alrtListItem As AlertListItem In sortedAlertListItems
                                     Where True
                                      Order By alrtListItem.ActiveDate Descending, alrtListItem.MemberFirstName
                                     Select alrtListItem).ToList

                ' ToList yields a plain List, so the items are copied back into an AlertListItems
                ' before binding.
                Dim copyAlertListItems = New AlertListItems
                For Each pw As AlertListItem In copyAlertsList
                    copyAlertListItems.Add(pw)
                Next


                sortedAlertListItems = copyAlertListItems

                ' Uses the same sort keys as the grid list, so row N of the grid and item N of
                ' mAlertListItems describe the same alert.
                Dim alertsListSorted = (From alrtListItem As AlertListItem In alertsList
                                        Where True
                                         Order By alrtListItem.ActiveDate Descending, alrtListItem.MemberFirstName
                                        Select alrtListItem).ToList

                Dim alertListItemsSorted = New AlertListItems
                For Each pw As AlertListItem In alertsListSorted
                    alertListItemsSorted.Add(pw)
                Next


                mAlertListItems = alertListItemsSorted

                ' The grid shows the flattened, truncated version; handlers that need the full
                ' text read mAlertListItems instead.
                Me.dgAlerts.DataSource = sortedAlertListItems

                btnEdit.Enabled = True
                btnDelete.Enabled = True

            Else
                ' With no alerts this sort yields an empty list. Binding the empty result still
                ' lets the column setup below run.
                Dim sortedAlertsList = (From alrtListItem As AlertListItem In alertsList
                                        Where True
                                         Order By alrtListItem.ActiveDate Descending, alrtListItem.MemberFirstName
                                        Select alrtListItem).ToList

                Dim sortedAlertsListItems = New AlertListItems
                For Each pw As AlertListItem In sortedAlertsList
                    sortedAlertsListItems.Add(pw)
                Next

                mAlertListItems = sortedAlertsListItems

                dgAlerts.DataSource = alertsList

                btnEdit.Enabled = False
                btnDelete.Enabled = False

            End If

            'Set the form's datagridview object, for formatting 
            'After it is bound
            With dgAlerts

                If Not .DataSource Is Nothing Then

                    .Columns("ActiveDate").Visible = True
                    .Columns("ActiveDate").HeaderText = "Active Date"
                    .Columns("ActiveDate").DisplayIndex = 0
                    .Columns("ActiveDate").Width = 70
                    .Columns("ActiveDate").DefaultCellStyle.Format = "MM/dd/yyyy"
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

                    ' AlertId, IsProtected, IsHousehold and MessageText250 are only hidden and
                    ' stay bound. The columns after them are removed from the grid entirely.
                    .Columns("AlertId").Visible = False
                    .Columns("IsProtected").Visible = False
                    .Columns("IsHousehold").Visible = False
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

                    ' change the sizing of the message column
                    .Columns("MessageText").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    ' MessageText is first sized to its content so that its Width is measured. If
                    ' the date, name and message widths fit the grid's client width, the message
                    ' column fills the leftover space. Otherwise it keeps its content width and
                    ' the grid scrolls sideways.
                    If .Columns("ActiveDate").Width + .Columns("MemberFirstName").Width + .Columns("MessageText").Width <= dgAlerts.ClientSize.Width Then
                        .Columns("MessageText").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    Else
                        .Columns("MessageText").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    End If

                End If

                'Set the datagridview back to nothing
            End With

            dgAlerts.Refresh()

        Catch ex As Exception
            ' Errors go back to the caller, whose handler reports them through HandleException.
            Throw (ex)
        Finally
            alertsList = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Sets help and icon, decides whether protected alerts are shown, loads the grid, then shows
    ''' the edit buttons only in the guided certification mode.
    ''' </summary>
    Private Sub frmAlertsListforHousehold_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim myResMgr As New ResourceManager

        Try
            Cursor = Cursors.WaitCursor

            ' Only these three modes set a help file; in any other mode HelpNamespace is left as
            ' it was.
            Select Case Common.Utilities.ApplicationMode

                Case Common.Utilities.ApplicationModeType.CertGuidedService
                    HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & Common.HelpIntegration.GetHelpPath(Common.HelpIntegration.MainExecutableEnum.Certification, Common.HelpIntegration.MainExecutableModeEnum.CertificationGuidedService)
                Case Common.Utilities.ApplicationModeType.MiscellaneousService
                    HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & Common.HelpIntegration.GetHelpPath(Common.HelpIntegration.MainExecutableEnum.Certification, Common.HelpIntegration.MainExecutableModeEnum.CertificationMiscellaneous)
                Case Common.Utilities.ApplicationModeType.VendorApp
                    HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & Common.HelpIntegration.GetHelpPath(Common.HelpIntegration.MainExecutableEnum.Certification, Common.HelpIntegration.MainExecutableModeEnum.VendorSetup)
            End Select
            HelpProvider1.SetHelpKeyword(Me, "Common\Alerts_List_for_Household_SCREEN.htm")
            Text = "Manage Alerts"
            Icon = myResMgr.GetIcon(4177)

            'Verify permissions to see if this is agency or state view
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.READ, FeatureTypeEnum.Household_Status_View_Protected_Alerts) Then
                mViewProtected = True
            Else
                mViewProtected = False
            End If

            ' Must come after mViewProtected is set, since the fetch uses it.
            DisplayAlerts()
            ' Add, Edit and Delete are shown only in CertGuidedService mode and hidden in every
            ' other mode.
            If Common.Utilities.ApplicationMode = Common.Utilities.ApplicationModeType.CertGuidedService Then
                btnAdd.Visible = True
                btnEdit.Visible = True
                btnDelete.Visible = True
            Else
                btnAdd.Visible = False
                btnEdit.Visible = False
                btnDelete.Visible = False
            End If

        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            myResMgr = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Needs UPDATE permission on household alerts. It opens the add form with a new alert for this
    ''' household and reloads the grid only if the dialog returns OK.
    ''' </summary>
    Private Sub AddAlert(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click


        Cursor = Cursors.WaitCursor
        Dim myResMgr As New ResourceManager
        Dim editAlertForm As New frmAddAlert
        Dim myAlert As New Alert

        Try

            ' Security permissions check for access to features
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UPDATE, FeatureTypeEnum.Household_Status_View_Alerts) Then

                ' Only the household and state WIC ids are set here; the add form fills in the
                ' rest of the alert.
                myAlert.StateWicId = StateWicId
                myAlert.HouseholdId = HouseholdId

                editAlertForm.Alert = myAlert

                If editAlertForm.ShowDialog() = DialogResult.OK Then
                    DisplayAlerts()
                End If
            Else
                ' Resource string 5001 holds a #MSG# placeholder, which is replaced by the text of
                ' string 5044.
                MsgBox(myResMgr.GetString(5001).Replace("#MSG#", myResMgr.GetString(5044)), MsgBoxStyle.Exclamation, Text)
                Exit Sub
            End If

        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            myResMgr = Nothing
            myAlert = Nothing
            Cursor = Cursors.Default
            ' Finally runs after Exit Sub as well, so the dialog is disposed on every path.
            editAlertForm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Needs UPDATE permission. It fills the edit form from the selected full-text alert, writes
    ''' the changed values back, then refetches the list. With no current cell, reading RowIndex
    ''' throws, and the error goes to HandleException.
    ''' </summary>
    Private Sub EditAlert(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        Cursor = Cursors.WaitCursor
        Dim myResMgr As New ResourceManager
        Dim editAlertForm As New frmEditAlert

        Try
            ' Security permissions check for access to features
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UPDATE, FeatureTypeEnum.Household_Status_View_Alerts) Then

                'Each alert is unique for a household and state wic combination
                With editAlertForm
                    ' The alert comes from mAlertListItems, so the form gets the untruncated text
                    ' with its line breaks, not the grid's flattened copy.
                    .Alert.StateWicId = mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).StateWicId
                    .Alert.HouseholdId = HouseholdId
                    .Alert.ActiveDate = mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).ActiveDate
                    .Alert.AlertId = mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).AlertId
                    .Alert.IsProtected = mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).IsProtected
                    .Alert.IsHousehold = mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).IsHousehold
                    .Alert.MessageText = mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).MessageText
                End With

                ' On OK the changed fields are copied into the cached item. DisplayAlerts then
                ' replaces the whole list with the service's current data.
                If editAlertForm.ShowDialog() = DialogResult.OK Then

                    With editAlertForm
                        mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).ActiveDate = .Alert.ActiveDate
                        mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).MessageText = .Alert.MessageText
                        mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).IsProtected = .Alert.IsProtected
                        mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).IsHousehold = .Alert.IsHousehold
                    End With
                    DisplayAlerts()
                End If
            Else
                MsgBox(myResMgr.GetString(5001).Replace("#MSG#", myResMgr.GetString(5045)), MsgBoxStyle.Exclamation, Text)
                Exit Sub
            End If

        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            myResMgr = Nothing
            Cursor = Cursors.Default
            editAlertForm.Dispose()
        End Try
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' Disposing the form closes it.
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Needs DELETE permission. After a confirmation, it deletes the selected alert through the
    ''' service by AlertId and reloads the grid.
    ''' </summary>
    Private Sub DeleteAlert(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Cursor = Cursors.WaitCursor
        Dim alertId As Integer
        Dim myResMgr As New ResourceManager

        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.DELETE, FeatureTypeEnum.Household_Status_View_Alerts) Then

                ' DefaultButton2 makes No the default, so pressing Enter does not delete.
                If MsgBox("Are you sure you want to delete the selected alert?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Text) = vbYes Then
                    ' The id is read from mAlertListItems at the grid's row index, which works
                    ' because both lists share one sort order.
                    alertId = mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).AlertId
                    ServiceAgents.Instance.ParticipantServicesAgent.DeleteAlert(alertId)
                    DisplayAlerts()
                End If

            Else
                MsgBox(myResMgr.GetString(5001).Replace("#MSG#", myResMgr.GetString(5046)), MsgBoxStyle.Exclamation, Text)
                Exit Sub

            End If
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            myResMgr = Nothing
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Records the current row on mouse-up; a click outside any cell leaves mRowIndex unchanged.
    ''' </summary>
    Private Sub SelectRow(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgAlerts.MouseUp

        Cursor = Cursors.WaitCursor

        Try
            If Not dgAlerts.CurrentCell Is Nothing Then
                mRowIndex = dgAlerts.CurrentCell.RowIndex
            End If
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Needs UPDATE permission on the copy-alert-to-note feature. It opens the health note form
    ''' prefilled with the selected alert's full text.
    ''' </summary>
    Private Sub btnCopyAlertToNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyAlertToNote.Click

        Cursor = Cursors.WaitCursor
        Dim myResMgr As New ResourceManager

        Try

            ' Security permissions check for access to features
            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UPDATE, FeatureTypeEnum.Copy_Alert_To_Note_Button) Then
                MsgBox(myResMgr.GetString(5001).Replace("#MSG#", myResMgr.GetString(5041)), MsgBoxStyle.Exclamation, Text)
                Exit Sub
            End If

            Dim newNoteForm As New Windows.Common.frmCreateHealthNote()
            With newNoteForm
                .StateWicId = mStateWicId
                .HouseHoldID = HouseholdId
                ' These fixed codes are passed as they stand to the note form, along with
                ' CopyAlertToNotice.
                .CurrentApplicationAreaCode = "20"
                .NoteType = "1"
                .CopyAlertToNotice = True
                ' Takes the full, multi-line text from mAlertListItems rather than the truncated
                ' grid cell.
                .NoteTextPassed = mAlertListItems.Item(dgAlerts.CurrentCell.RowIndex).MessageText

                ' The dialog result is ignored, and the note form is disposed however it closes.
                If .ShowDialog = DialogResult.OK Then
                End If
                .Dispose()
            End With

        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            myResMgr = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
