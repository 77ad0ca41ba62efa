' Manages a clinic's waiting list in a grid: the full list is loaded from the participant services
' agent, optionally narrowed by date-based priority, WIC category and clinic, and trimmed to the
' first N entries. The clinic and category combos are filled from the local reference cache, each
' with a blank entry that means "no filter". Refresh View runs Verify and then FilterGrid, which
' always reloads from the service before filtering, so filters never stack on an earlier result.
' The row buttons (open folder, schedule, edit, activate, remove) act on the item at the grid's
' current row index, and every save reloads and refilters the list.
Imports System.Text
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports WIC.Participant
Imports WIC.Utilities
Public Class frmWaitingListManager
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' List currently bound to the grid. The row buttons index it with
    ''' dgWaitingList.CurrentRowIndex, so its order must match the grid's row order; RefreshGrid,
    ''' FilterGrid and the edit, remove and activate handlers each replace it.
    ''' </summary>
    Private mWaitingListItems As WaitingListItems
    ''' <summary>
    ''' Rules collected by Verify. The list is cleared at the start of each call, so only the
    ''' current check's errors are reported.
    ''' </summary>
    Private mBrokenRules As New Rules

    ''' <summary>
    ''' Each Mapping constant names an item property bound by the table style in
    ''' AddColumnsToDataGrid; the matching Header and Width constants set that column's caption and
    ''' pixel width.
    ''' </summary>
    Private Const ApplicantNameMappingColumn As String = "PARTICIPANTNAME"
    Private Const ApplicantNameHeaderColumn As String = "Applicant Name"
    Private Const ApplicantNameColumnWidth As Integer = 130

    Private Const WicCategoryMappingColumn As String = "WICSTATUS"
    Private Const WicCategoryHeaderColumn As String = "WIC Category"
    Private Const WicCategoryColumnWidth As Integer = 80

    Private Const AppointmentScheduledMappingColumn As String = "APPTSCHEDULEDFLAG"
    Private Const AppointmentScheduledHeaderColumn As String = "Appt. Scheduled"
    Private Const AppointmentScheduledColumnWidth As Integer = 100

    Private Const TelephoneMappingColumn As String = "TELEPHONE1"
    Private Const TelephoneHeaderColumn As String = "Telephone1"
    Private Const TelephoneColumnWidth As Integer = 90

    Private Const CalledMappingColumn As String = "HasCallPlaced"
    Private Const CalledHeaderColumn As String = "Called"
    Private Const CalledColumnWidth As Integer = 50

    Private Const LetterSentMappingColumn As String = "HasLetterSent"
    Private Const LetterSentHeaderColumn As String = "Letter Sent"
    Private Const LetterSentColumnWidth As Integer = 70

    Private Const PrioritySentMappingColumn As String = "PRIORITY"
    Private Const PriorityHeaderColumn As String = "Priority"
    Private Const PriorityColumnWidth As Integer = 60

    Private Const WaitingListDateMappingColumn As String = "AddedDate"
    Private Const WaitingListDateHeaderColumn As String = "Waiting List Date"
    Private Const WaitingListDateColumnWidth As Integer = 110

    Private Const ApplicationDateMappingColumn As String = "APPLICATIONDATE"
    Private Const ApplicationDateHeaderColumn As String = "Application Date"
    Private Const ApplicationDateColumnWidth As Integer = 110

    ''' <summary>
    ''' Separator used by PopulateClinic to build "Id - Name" clinic labels.
    ''' </summary>
    Private Const Hyphen As String = " - "

    ''' <summary>
    ''' Property names of the collection items, used to build search filters.
    ''' </summary>
    Private Const ClinicId As String = "ClinicId"
    Private Const StateWicId As String = "StateWicId"
    Private Const AgencyId As String = "AgencyId"

    ''' <summary>
    ''' Text put in place of #MSG# in the permission-denied message shown by
    ''' btnOpenParticipantFolder_Click.
    ''' </summary>
    Private Const AddMessage As String = " view the Participant Folder."

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Private Procedure... "

    ''' <summary>
    ''' Checks the "maybe" date inputs and throws FormVerificationException holding every broken
    ''' rule. Any other exception is turned into a rule too, so the caller only has to catch one
    ''' kind of failure and then skip FilterGrid.
    ''' </summary>
    Private Sub Verify()
        Dim oResourceManager As New WIC.Common.ResourceManager

        Try
            ' ClearHalo removes the error highlighting from the previous check before new rules
            ' are added.
            mBrokenRules.Clear()
            Me.ClearHalo()
            If radMayBe.Checked Then
                ' The date and entry-count checks run only when the "maybe" option is chosen. With
                ' no date given, only the required-field error is raised.
                If uccMayBeDate.Value Is DBNull.Value Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                        oResourceManager.GetString(10032).Replace("{Control Label}", radMayBe.Text), _
                        "", CType(uccMayBeDate.Tag, String))
                Else
                    ' A positive day difference from the chosen date to today means the date is in
                    ' the past. For example, choosing yesterday gives 1 and raises an error, while
                    ' choosing today gives 0 and passes.
                    If DateDiff(DateInterval.Day, CType(uccMayBeDate.Value, Date), Today) > 0 Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, oResourceManager.GetString(10191), _
                        "", CType(uccMayBeDate.Tag, String))
                    End If

                    ' Rejects dates more than 180 days ahead. If today plus 180 is one day before
                    ' the chosen date, the difference is -1 and an error is raised; exactly today
                    ' plus 180 gives 0 and passes.
                    If DateDiff(DateInterval.Day, CType(uccMayBeDate.Value, Date), DateAdd(DateInterval.Day, 180, Today)) < 0 Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, oResourceManager.GetString(10192), _
                        "", CType(uccMayBeDate.Tag, String))
                    End If

                    ' The top-N count is checked only when a date is set and the entry box is
                    ' enabled (show-top checked); zero is rejected.
                    If nudEntries.Value < 1 And nudEntries.Enabled Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, oResourceManager.GetString(10194), _
                        "", CType(nudEntries.Tag, String))
                    End If
                End If
            End If

        Catch ex As Exception
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            oResourceManager = Nothing
            ' The exception is raised from Finally, after every check has run, so all broken rules
            ' are reported together.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Fills the WIC category combo from the local reference cache, adding a blank entry that
    ''' FilterGrid reads as "no category filter".
    ''' </summary>
    Private Sub LoadWicCategory()
        Dim oExistingWICCasetype As New WIC.Common.WicStatuses
        Dim oWICCasetype As New WIC.Common.WicStatus

        Try
            Dim oLocalReferenceData As WIC.LocalCache.LocalReferenceData
            Try
                oLocalReferenceData = New WIC.LocalCache.LocalReferenceData
                ' Loads the WicStatus reference table into the collection using its column
                ' mappings.
                oLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.WicStatus, WIC.Common.Mapping.WicStatusMapping.GetMappings(), oExistingWICCasetype, Nothing, False)

                ' The blank entry has an empty code and description. Selecting it leaves the combo
                ' text empty, so no status filter is added.
                oWICCasetype.WicStatusCode = ""
                oWICCasetype.Description = ""
                oExistingWICCasetype.Add(oWICCasetype)
                oExistingWICCasetype.Sort("Description", SortDirection.Ascending)

                With cboWICStatus
                    ' A fresh BindingContext gives the combo its own position on the list,
                    ' independent of the form's other bindings.
                    .BindingContext = New BindingContext
                    .DataSource = CType(oExistingWICCasetype, WIC.Common.WicStatuses)
                    .ValueMember = "WicStatusCode"
                    .DisplayMember = "Description"
                    ' Starts with nothing selected, which also means no filter.
                    .SelectedIndex = -1
                End With
            Catch ex As Exception
                Throw ex
            End Try

        Finally
            oExistingWICCasetype = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Turns the five row-action buttons on or off together. They are disabled whenever the list is
    ''' rebound and enabled when the grid selection changes, so they are only usable after a row has
    ''' been picked.
    ''' </summary>
    Private Sub EnableButtons(ByVal Enable As Boolean)
        If Enable Then
            btnOpenParticipantFolder.Enabled = True
            btnScheduleAppointment.Enabled = True
            btnEdit.Enabled = True
            btnActivate.Enabled = True
            btnRemove.Enabled = True
        Else
            btnOpenParticipantFolder.Enabled = False
            btnScheduleAppointment.Enabled = False
            btnEdit.Enabled = False
            btnActivate.Enabled = False
            btnRemove.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from a fresh service load: it adds filters for the date's priority, the
    ''' category and the clinic, replaces category codes with display words, keeps only the first N
    ''' rows when show-top is on, then rebinds with the table style.
    ''' </summary>
    Private Sub FilterGrid()
        Dim oIndex As Integer
        Dim iValue As Integer
        Dim strPriority As String = String.Empty
        Dim calendarDate As String = String.Empty
        Dim oFilters As Filters

        oFilters = New Filters

        Try
            ' The requested count is read before anything else, because the end of this method
            ' overwrites nudEntries with the resulting row count.
            iValue = Convert.ToInt32(nudEntries.Value)
            dgWaitingList.DataSource = Nothing
            ' The table style stays while the list reloads: Mono's grid keeps the columns of a bind
            ' without one, and the rebind below would then show every property.
            ' Reloads the full list from the service, so each refresh filters fresh data rather
            ' than the result of the previous filter.
            RefreshGrid()

            If uccMayBeDate.Value IsNot DBNull.Value Then
                ' The service returns the lowest unserved priority for the chosen date. An empty
                ' result adds no priority filter.
                strPriority = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetLowestUnservedPriority(CDate(uccMayBeDate.Value))
            End If

            If strPriority <> String.Empty Then
                ' Equality filter keyed by PriorityHeaderColumn; all filters are combined with
                ' And.
                oFilters.Add(New DataAccess.Filter(PriorityHeaderColumn, OperatorType.Equal, strPriority), ComparerType.And_)
            End If

            ' Only a non-blank combo text adds a filter. The blank entry and no selection both
            ' mean "any".
            If cboWICStatus.Text.Trim() <> String.Empty Then
                oFilters.Add(New DataAccess.Filter("WicStatus", OperatorType.Equal, cboWICStatus.SelectedValue.trim), ComparerType.And_)
            End If

            If cboClinic.Text.Trim <> String.Empty Then
                oFilters.Add(New DataAccess.Filter(ClinicId, OperatorType.Equal, cboClinic.SelectedValue.Trim), ComparerType.And_)
            End If

            ' The search is run only when there is at least one filter, and its result is sorted
            ' again by waiting-list date, oldest first.
            If oFilters.Count > 0 Then
                mWaitingListItems = CType(mWaitingListItems.Search(oFilters), WaitingListItems)
                mWaitingListItems.Sort(WaitingListDateMappingColumn, DataAccess.SortDirection.Ascending)
            End If

            Dim oWaitingListItem As WIC.Participant.WaitingListItem

            ' Category codes are rewritten to display words on the items themselves; codes outside
            ' these five cases are left as they are. Each call starts from freshly loaded items,
            ' so nothing is translated twice.
            For Each oWaitingListItem In mWaitingListItems
                Select Case oWaitingListItem.WicStatus
                    Case WIC.Common.Enums.WicStatusCode.Child
                        oWaitingListItem.WicStatus = "CHILD"
                    Case WIC.Common.Enums.WicStatusCode.BreastFeeding
                        oWaitingListItem.WicStatus = "BREASTFEEDING"
                    Case WIC.Common.Enums.WicStatusCode.Infant
                        oWaitingListItem.WicStatus = "INFANT"
                    Case WIC.Common.Enums.WicStatusCode.NonBreastFeeding
                        oWaitingListItem.WicStatus = "NON-BREASTFEEDING"
                    Case WIC.Common.Enums.WicStatusCode.Pregnant
                        oWaitingListItem.WicStatus = "PREGNANT"
                End Select
            Next

            ' Check to see if don't show top is selected and if its enabled
            If nudEntries.Enabled = True Then
                ' Keeps the first iValue items. The For bound is fixed at the starting Count, and
                ' oIndex is stepped back after each removal so the same position is removed again.
                ' Example with 5 items and iValue 2: RemoveAt(3) leaves 4; RemoveAt(3) leaves 3;
                ' oIndex then equals Count, so RemoveAt(2) leaves 2 and the loop exits. When Count
                ' is no more than iValue, the loop does not run.
                For oIndex = iValue + 1 To mWaitingListItems.Count
                    If oIndex < mWaitingListItems.Count Then
                        mWaitingListItems.RemoveAt(oIndex)
                        If oIndex = mWaitingListItems.Count Then
                            mWaitingListItems.RemoveAt(oIndex - 1)
                            Exit For
                        End If
                        oIndex = oIndex - 1
                    ElseIf oIndex = mWaitingListItems.Count Then
                        mWaitingListItems.RemoveAt(oIndex - 1)
                    End If
                Next
            End If

            ' Unbinding and clearing the styles before AddColumnsToDataGrid avoids adding a second
            ' style with the same mapping name.
            dgWaitingList.DataSource = Nothing
            dgWaitingList.TableStyles.Clear()
            AddColumnsToDataGrid()
            dgWaitingList.DataSource = mWaitingListItems
            dgWaitingList.Refresh()
            lblTotalValue.Text = mWaitingListItems.Count.ToString
            ' Storing the row count makes the current count the default N for the next refresh.
            nudEntries.Value = CDec(mWaitingListItems.Count.ToString)
            EnableButtons(False)

        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    ''' <summary>
    ''' Fills the clinic combo with the service sites from the local cache that belong to the
    ''' signed-in staff member's agency, each labelled "Id - Name", plus a blank "no clinic filter"
    ''' entry.
    ''' </summary>
    Private Sub PopulateClinic()
        Dim oServiceSite As New ServiceSite
        Dim oServiceSites As ServiceSites
        Dim oSystemManager As New SystemManager
        Dim oFilters As Filters

        Try
            Dim oLocalReferenceData As WIC.LocalCache.LocalReferenceData

            oLocalReferenceData = New WIC.LocalCache.LocalReferenceData
            oServiceSites = New ServiceSites
            oLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSites, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), oServiceSites, Nothing, False)

            oFilters = New Filters
            ' Keeps only sites whose AgencyId equals the current staff member's location agency.
            oFilters.Add(New DataAccess.Filter(AgencyId, OperatorType.Equal, WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.Location.AgencyId), ComparerType.And_)

            oServiceSites = CType(oServiceSites.Search(oFilters), ServiceSites)
            oLocalReferenceData = Nothing
            oFilters = Nothing

            Dim oServiceSite1 As ServiceSite
            For Each oServiceSite1 In oServiceSites
                ' The Name is rewritten so the combo shows the id and the name, for example site
                ' 12 named Main becomes "12 - Main".
                oServiceSite1.Name = New StringBuilder(oServiceSite1.ServiceSiteId).Append(Hyphen).Append(oServiceSite1.Name).ToString()
            Next

            ' The blank entry has id "0" and an empty name. Selecting it leaves cboClinic.Text
            ' empty, so FilterGrid adds no clinic filter.
            oServiceSite.ServiceSiteId = CType(0, String)
            oServiceSite.Name = ""
            oServiceSites.Add(oServiceSite)
            oServiceSites.Sort("Name", SortDirection.Ascending)

            With cboClinic
                .BindingContext = New BindingContext
                .DataSource = CType(oServiceSites, ServiceSites)
                .DisplayMember = "Name"
                .ValueMember = "ServiceSiteId"
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex

        Finally
            oServiceSites = Nothing
            oServiceSite = Nothing
            oSystemManager = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the full, unfiltered waiting list from the service, oldest entry first, binds it and
    ''' shows its count. FilterGrid calls this first, so every refresh starts from current data.
    ''' </summary>
    Private Sub RefreshGrid()
        Try
            ' Set the Datasource...
            mWaitingListItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetWaitingListItems()
            ' Sorting by AddedDate keeps the longest-waiting applicants at the top, and the top-N
            ' trim in FilterGrid relies on this order.
            mWaitingListItems.Sort(WaitingListDateMappingColumn, DataAccess.SortDirection.Ascending)
            dgWaitingList.DataSource = mWaitingListItems
            lblTotalValue.Text = CType(mWaitingListItems.Count, String)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds the grid's table style: nine columns with three check boxes, and no row headers.
    ''' </summary>
    Private Sub AddColumnsToDataGrid()
        Dim oDataGridTableStyle As New DataGridTableStyle
        oDataGridTableStyle.RowHeadersVisible = False
        ' For a list data source the grid matches a table style by the list's type name, so this
        ' must stay "WaitingListItems" or the grid falls back to showing every property.
        oDataGridTableStyle.MappingName = "WaitingListItems"

        Common.GuiUtils.AddColumnToTableStyle(oDataGridTableStyle, ApplicantNameMappingColumn, ApplicantNameHeaderColumn, ApplicantNameColumnWidth, "", HorizontalAlignment.Left, False)
        Common.GuiUtils.AddColumnToTableStyle(oDataGridTableStyle, WicCategoryMappingColumn, WicCategoryHeaderColumn, WicCategoryColumnWidth, "", HorizontalAlignment.Left, False)
        ' Check-box columns show the boolean flags.
        Common.GuiUtils.AddCheckboxColumnToTableStyle(oDataGridTableStyle, AppointmentScheduledMappingColumn, AppointmentScheduledHeaderColumn, AppointmentScheduledColumnWidth, True)
        Common.GuiUtils.AddColumnToTableStyle(oDataGridTableStyle, TelephoneMappingColumn, TelephoneHeaderColumn, TelephoneColumnWidth, "", HorizontalAlignment.Left, False)
        Common.GuiUtils.AddCheckboxColumnToTableStyle(oDataGridTableStyle, CalledMappingColumn, CalledHeaderColumn, CalledColumnWidth, True)
        Common.GuiUtils.AddCheckboxColumnToTableStyle(oDataGridTableStyle, LetterSentMappingColumn, LetterSentHeaderColumn, LetterSentColumnWidth, True)
        Common.GuiUtils.AddColumnToTableStyle(oDataGridTableStyle, PrioritySentMappingColumn, PriorityHeaderColumn, PriorityColumnWidth, "", HorizontalAlignment.Left, False)
        Common.GuiUtils.AddColumnToTableStyle(oDataGridTableStyle, WaitingListDateMappingColumn, WaitingListDateHeaderColumn, 110, "", HorizontalAlignment.Left, False)
        Common.GuiUtils.AddColumnToTableStyle(oDataGridTableStyle, ApplicationDateMappingColumn, ApplicationDateHeaderColumn, 110, "", HorizontalAlignment.Left, False)

        dgWaitingList.TableStyles.Add(oDataGridTableStyle)
        ' Header clicks may re-sort the grid; navigation into child lists is turned off.
        dgWaitingList.AllowSorting = True
        dgWaitingList.AllowNavigation = False
        oDataGridTableStyle = Nothing
    End Sub

#End Region

#Region "Form Event Handlers..."
    ''' <summary>
    ''' Sets the form's starting state: Refresh View stays disabled until an option enables it,
    ''' top-N is off, the styled grid shows the full list, and the combos are filled. Any failure is
    ''' reported through HandleException.
    ''' </summary>
    Private Sub frmWaitingListManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help file is resolved relative to the application's base directory.
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
        Dim oResourceManager As New WIC.Common.ResourceManager
        Try
            Me.Icon = oResourceManager.GetIcon(4033)
            btnRefreshView.Enabled = False
            chkShowTop.Checked = False
            chkShowTop.Enabled = True
            nudEntries.Enabled = False
            ' The table style is added before the first bind so the initial list shows only the
            ' styled columns.
            AddColumnsToDataGrid()
            RefreshGrid()
            uccMayBeDate.Enabled = False
            PopulateClinic()
            LoadWicCategory()
            EnableButtons(False)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            oResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the selected applicant's participant folder, but only for staff with at least
    ''' read-only access to that feature; others get a message instead.
    ''' </summary>
    Private Sub btnOpenParticipantFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenParticipantFolder.Click
        Dim oWaitingListitem As WaitingListItem
        Dim oResourceManager As New WIC.Common.ResourceManager

        Me.Cursor = Cursors.WaitCursor
        Try
            'Security Check
            If WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadOnly, WIC.Security.FeatureTypeEnum.ParticipantFolder) Then
                ' The grid's current row index is used directly as an index into
                ' mWaitingListItems.
                oWaitingListitem = CType(mWaitingListItems.Item(dgWaitingList.CurrentRowIndex), WaitingListItem)
                WIC.[Shared].FolderManager.OpenParticipantFolder(WIC.[Shared].FolderManager.CallerLocation.HouseHold, oWaitingListitem.StateWicId, oWaitingListitem.AgencyId, oWaitingListitem.ClinicId, WIC.Common.Utilities.ApplicationModeString, "")
            Else
                MsgBox(oResourceManager.GetString(5001).Replace("#MSG#", AddMessage), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            oWaitingListitem = Nothing
            oResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Verify throws when any rule is broken, so FilterGrid runs only on valid input; the exception
    ''' is shown by HandleException.
    ''' </summary>
    Private Sub btnRefreshView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshView.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            FilterGrid()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a removal reason, saves it for the selected entry against its StateWicId and
    ''' AddedDate, then refilters. The dialog is disposed whatever the outcome.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim oFrmRemoveWaitingList As New frmRemoveWaitingList
        Dim oWaitingListitem As WaitingListItem
        Me.Cursor = Cursors.WaitCursor
        Try
            oWaitingListitem = CType(mWaitingListItems.Item(dgWaitingList.CurrentRowIndex), WaitingListItem)
            If oFrmRemoveWaitingList.ShowDialog() = DialogResult.Yes Then
                ' The reason comes from the dialog's ReasonRemoved property, which is only read
                ' after a Yes result.
                WIC.ServiceAgents.Instance.ParticipantServicesAgent().SaveWaitingList(oWaitingListitem.StateWicId, oWaitingListitem.AddedDate, CType(oFrmRemoveWaitingList.ReasonRemoved, String))

                ' Set the Datasource...
                mWaitingListItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetWaitingListItems
                mWaitingListItems.Sort(WaitingListDateMappingColumn, DataAccess.SortDirection.Ascending)
                FilterGrid()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            oFrmRemoveWaitingList.Dispose()
            oWaitingListitem = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Loads the waiting-list activation items into the print form. On OK it generates the report
    ''' and then calls SaveMembers.
    ''' </summary>
    Private Sub btnPrintQueuedDocuments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintQueuedDocuments.Click
        Me.Cursor = Cursors.WaitCursor
        Dim arrSelectedMemm As New WIC.Participant.Members
        Dim oFrmPrintWaitingListActivationNotices As New frmPrintWaitingListActivationNotices
        Dim oWaitingListActivationListItems As WaitingListActivationListItems

        Try
            oWaitingListActivationListItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetWaitingListActivationListItems(String.Empty)
            oFrmPrintWaitingListActivationNotices.WaitingListActivationListItems = oWaitingListActivationListItems

            ' Nothing is generated or saved when the dialog returns anything other than OK.
            If oFrmPrintWaitingListActivationNotices.ShowDialog() = DialogResult.OK Then
                oFrmPrintWaitingListActivationNotices.GenerateReport()
                WIC.ServiceAgents.Instance.ParticipantServicesAgent().SaveMembers()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            oWaitingListActivationListItems = Nothing
            oFrmPrintWaitingListActivationNotices.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Lets the user edit the selected entry in a dialog. On Yes, the letter-sent, call-placed and
    ''' notice-queued flags are saved and the grid is rebuilt.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim oFrmEditWaitingList As New frmEditWaitingList
        Dim oWaitingListItem As WaitingListItem

        Me.Cursor = Cursors.WaitCursor
        Try
            oFrmEditWaitingList.WaitingListItem = CType(mWaitingListItems.Item(dgWaitingList.CurrentRowIndex), WaitingListItem)
            If oFrmEditWaitingList.ShowDialog() = DialogResult.Yes Then
                oWaitingListItem = oFrmEditWaitingList.WaitingListItem()
                ' The entry is identified by StateWicId plus AddedDate.
                WIC.ServiceAgents.Instance.ParticipantServicesAgent().SaveWaitingList(oWaitingListItem.StateWicId, oWaitingListItem.AddedDate, oWaitingListItem.HasLetterSent, oWaitingListItem.HasCallPlaced, oWaitingListItem.IsActivationNoticeQueued)
                ' Set the Datasource...
                mWaitingListItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetWaitingListItems()
                FilterGrid()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            oWaitingListItem = Nothing
            Me.Cursor = Cursors.Default
            oFrmEditWaitingList.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Activates the selected entry by deleting it from the waiting list. When the dialog queued an
    ''' activation notice, it also prints that notice in landscape after a print dialog.
    ''' </summary>
    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        Me.Cursor = Cursors.WaitCursor
        Dim oWaitingListItem As WaitingListItem
        Dim oFrmActivateWaitingList As New frmActivateWaitingList
        Dim loadSpanish As Boolean
        Dim oWaitingListActivationListItems As WaitingListActivationListItems

        Try
            oWaitingListItem = CType(mWaitingListItems.Item(dgWaitingList.CurrentRowIndex), WaitingListItem)

            If oFrmActivateWaitingList.ShowDialog() = DialogResult.Yes Then
                ' The item was read before the list is reloaded, so its StateWicId is still usable
                ' for the notice below.
                WIC.ServiceAgents.Instance.ParticipantServicesAgent().DeleteWaitingList(oWaitingListItem.StateWicId, oWaitingListItem.AddedDate, oFrmActivateWaitingList.isActivationNoticeQueued)

                ' Set the Datasource...
                mWaitingListItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetWaitingListItems
                mWaitingListItems.Sort(WaitingListDateMappingColumn, DataAccess.SortDirection.Ascending)
                FilterGrid()
            End If
            ' This check runs only when the activation dialog returned Yes.
            If oFrmActivateWaitingList.DialogResult = DialogResult.Yes AndAlso oFrmActivateWaitingList.isActivationNoticeQueued = True Then
                ' Activation Notice is selected, hence create and show the report
                Dim oReportEngine As New WIC.Windows.Reporting.ReportEngine()
                Dim oPrintSettings As New WIC.Windows.Reporting.PrintSettings()
                ' The notice is printed in landscape; cancelling the print dialog skips the report
                ' but keeps the activation.
                oPrintSettings.PaperOrientation = WIC.Reporting.PaperOrientation.Landscape

                ' Show the print dialog and create the report with the chosen settings
                If oPrintSettings.ShowPrintDialog() = DialogResult.OK Then
                    oWaitingListActivationListItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetWaitingListActivationListItems(oWaitingListItem.StateWicId)

                    ' Only the first returned item's language code is checked. "A" selects the
                    ' Spanish letter. An empty result throws here and is reported by
                    ' HandleException.
                    If oWaitingListActivationListItems(0).LanguagePreferenceCode = "A" Then
                        loadSpanish = True
                    Else
                        loadSpanish = False
                    End If

                    ' Request for Printing the Activation Notice
                    oReportEngine.CreateReport(New WaitingListActivationNoticeLetterReportDefinition(oWaitingListActivationListItems, loadSpanish), oPrintSettings)
                End If

                oPrintSettings = Nothing
                oReportEngine = Nothing
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally

            oWaitingListActivationListItems = Nothing
            oWaitingListItem = Nothing
            Me.Cursor = Cursors.Default
            oFrmActivateWaitingList.Dispose()

        End Try


    End Sub

    ''' <summary>
    ''' Opens appointment scheduling for the selected entry, passing its StateWicId as the household
    ''' id.
    ''' </summary>
    Private Sub btnScheduleAppointment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScheduleAppointment.Click
        Me.Cursor = Cursors.WaitCursor
        Dim oFrmAppointmentScheduling As New WIC.Windows.Calendar.frmAppointmentScheduling
        Dim oWaitingListItem As WIC.Participant.WaitingListItem

        Try
            oWaitingListItem = CType(mWaitingListItems(dgWaitingList.CurrentRowIndex), WaitingListItem)
            ' The scheduling dialog is modal; Close and Dispose in Finally release it even if
            ' setup fails.
            oFrmAppointmentScheduling.HouseholdId = oWaitingListItem.StateWicId
            oFrmAppointmentScheduling.ShowDialog()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            oFrmAppointmentScheduling.Close()
            oFrmAppointmentScheduling.Dispose()
            oWaitingListItem = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Choosing "maybe" enables the date, top-N and Refresh View controls. Clearing them when
    ''' another option is chosen is left to radAll_CheckedChanged.
    ''' </summary>
    Private Sub radMaybe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMaybe.CheckedChanged
        If radMaybe.Checked = True Then
            btnRefreshView.Enabled = True
            uccMayBeDate.Enabled = True
            chkShowTop.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Enabling nudEntries is what makes FilterGrid trim to the first N and Verify check that N is
    ''' at least 1.
    ''' </summary>
    Private Sub chkShowtop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowtop.CheckedChanged
        If chkShowtop.Checked Then
            btnRefreshView.Enabled = True
            nudEntries.Enabled = True
        Else
            nudEntries.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' "All" resets every filter input: top-N off, date cleared and disabled, combos cleared, so
    ''' the next refresh adds no filters.
    ''' </summary>
    Private Sub radAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAll.CheckedChanged
        If radAll.Checked Then
            chkShowTop.Enabled = True
            chkShowTop.Checked = False
            nudEntries.Enabled = False
            uccMayBeDate.Text = String.Empty
            uccMayBeDate.Enabled = False

            If cboWICStatus.SelectedIndex <> -1 Then
                cboWICStatus.SelectedIndex = -1
                cboWICStatus.SelectedIndex = -1
            End If

            If cboClinic.SelectedIndex <> -1 Then
                cboClinic.SelectedIndex = -1
                cboClinic.SelectedIndex = -1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any selection change enables the row buttons, which then act on CurrentRowIndex.
    ''' </summary>
    Private Sub dgWaitingList_SelectionChanged() Handles dgWaitingList.SelectionChanged
        EnableButtons(True)
    End Sub

    ''' <summary>
    ''' The grid is repainted on every scroll.
    ''' </summary>
    Private Sub dgWaitingList_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgWaitingList.Scroll
        dgWaitingList.Refresh()
    End Sub

#End Region

End Class
