' Fills and drives the batch issue resolution grid: the lookup loaders bind read-only combo
' columns of DGV to code and description lists, so stored codes show as text. Search saves the
' chosen filters in the mLastSearch_ fields, and LoadResults passes them to the participant
' service and builds the display table that becomes mBoundTable. RefreshGrid later reuses those
' saved filters to fetch one household again and merge it into mBoundTable, so it depends on a
' prior search. LoadTerminationReason has to fill mdicTermReasons first, because both fetch paths
' look up each row's term reason description there. Selection changes show the selected row's
' issues text, and OpenParticipantFolder checks permission and mode before
' DisplayParticipantFolderWindow opens a folder; the two share mParticipantListItem and mSettings.
Partial Public Class frmBatchIssueResolution
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Binds the Category column to the WIC statuses from the local reference cache, showing
    ''' Description and storing WicStatusCode. The member names come from GetPropertyName lambdas on
    ''' the first item rather than string literals, which is why an empty or missing list leaves the
    ''' column unbound.
    ''' </summary>
    Public Sub LoadWicStatusInGrid()
        Dim col As DataGridViewComboBoxColumn = CType(DGV.Columns(dgvCols.Category), DataGridViewComboBoxColumn)
        Dim Statuses As New WIC.Common.WicStatuses
        mLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.WICSTATUS, WIC.Common.Mapping.WicStatusMapping.GetMappings(), Statuses, Nothing, False)
        If Statuses IsNot Nothing AndAlso Statuses.Count > 0 Then
            Dim FirstStatus As WIC.Common.WicStatus = Statuses(0)
            Dim DisplayName As String = WIC.Common.Utilities.GetPropertyName(Function() FirstStatus.Description)
            Dim ValueName As String = WIC.Common.Utilities.GetPropertyName(Function() FirstStatus.WicStatusCode)
            col.DataSource = Statuses
            col.DisplayMember = DisplayName
            col.ValueMember = ValueName
            ' A display style of Nothing draws the cell as plain text without a drop-down button;
            ' together with ReadOnly, the column only translates codes and never offers a choice.
            col.DisplayStyle = DataGridViewComboBoxDisplayStyle.[Nothing]
            col.ReadOnly = True
        End If
    End Sub
    ''' <summary>
    ''' A Dictionary is not a list source, so it is wrapped in a BindingSource, which exposes
    ''' KeyValuePair items; that is why the members are "Key" and "Value". A stored "Y" in IsTermed
    ''' shows as Yes.
    ''' </summary>
    Public Sub LoadYesNoInGrid()
        Dim col As DataGridViewComboBoxColumn
        Dim Items As New Dictionary(Of String, String)
        Items.Add("Y", "Yes")
        Items.Add("N", "No")
        col = CType(DGV.Columns(dgvCols.IsTermed), DataGridViewComboBoxColumn)
        col.DataSource = New BindingSource(Items, Nothing)
        col.DisplayMember = "Value"
        col.ValueMember = "Key"
        col.DisplayStyle = DataGridViewComboBoxDisplayStyle.[Nothing]
        col.ReadOnly = True
    End Sub
    Public Sub LoadTermReasonsInGrid()
    End Sub
    ''' <summary>
    ''' Binds the IssuanceFrequency column to the ISSUANCEFREQUENCY dictionary entries sorted by
    ''' Description, storing ExternalID as the cell value.
    ''' </summary>
    Public Sub LoadIssuanceFrequencyInGrid()
        Dim col As DataGridViewComboBoxColumn = CType(DGV.Columns(dgvCols.IssuanceFrequency), DataGridViewComboBoxColumn)
        Dim Items As WIC.LocalCache.DictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ISSUANCEFREQUENCY, False, False)
        Items.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
        If Items IsNot Nothing AndAlso Items.Count > 0 Then
            Dim FirstItem As WIC.LocalCache.DictionaryListItem = Items(0)
            Dim DisplayName As String = WIC.Common.Utilities.GetPropertyName(Function() FirstItem.Description)
            Dim ValueName As String = WIC.Common.Utilities.GetPropertyName(Function() FirstItem.ExternalID)
            col.DataSource = Items
            col.DisplayMember = DisplayName
            col.ValueMember = ValueName
            col.DisplayStyle = DataGridViewComboBoxDisplayStyle.[Nothing]
            col.ReadOnly = True
        End If
    End Sub
    ''' <summary>
    ''' Binds the AgencyID column to agencies from the local cache, filtered to HIDDENAGENCY equal
    ''' to "N" so hidden agencies are left out, showing Name and storing AgencyId.
    ''' </summary>
    Public Sub LoadAgencyInGrid()
        Dim AgencyList As WIC.Utilities.Agencies
        Dim col As DataGridViewComboBoxColumn = CType(DGV.Columns(dgvCols.AgencyID), DataGridViewComboBoxColumn)
        AgencyList = New WIC.Utilities.Agencies
        Dim F As New DRALENIA.BPDS.DataAccess.Filters
        F.Add(New DRALENIA.BPDS.DataAccess.Filter("HIDDENAGENCY", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "N"), DRALENIA.BPDS.DataAccess.ComparerType.[And])
        Dim AgencyItems As List(Of WIC.Utilities.Agency) = CType(mLocalReferenceData.GetDataAsList(WIC.LocalCache.LocalReferenceData.TableEnum.AGENCY, WIC.Utilities.Mapping.AgencyMapping.GetMappings(), GetType(WIC.Utilities.Agency), F, False), List(Of WIC.Utilities.Agency))
        If AgencyItems IsNot Nothing AndAlso AgencyItems.Count > 0 Then
            Dim FirstAgency As WIC.Utilities.Agency = AgencyItems(0)
            Dim DisplayName As String = WIC.Common.Utilities.GetPropertyName(Function() FirstAgency.Name)
            Dim ValueName As String = WIC.Common.Utilities.GetPropertyName(Function() FirstAgency.AgencyId)
            col.DataSource = AgencyItems
            col.DisplayMember = DisplayName
            col.ValueMember = ValueName
            col.DisplayStyle = DataGridViewComboBoxDisplayStyle.[Nothing]
            col.ReadOnly = True
        End If
    End Sub
    ''' <summary>
    ''' Maps IsBatch codes to issuance type text: "Y" shows Batch and "N" shows Pick up, bound the
    ''' same way as the Yes/No column.
    ''' </summary>
    Public Sub LoadIssuanceTypeInGrid()
        Dim col As DataGridViewComboBoxColumn
        Dim Items As New Dictionary(Of String, String)
        Items.Add("Y", "Batch")
        Items.Add("N", "Pick up")
        col = CType(DGV.Columns(dgvCols.IsBatch), DataGridViewComboBoxColumn)
        col.DataSource = New BindingSource(Items, Nothing)
        col.DisplayMember = "Value"
        col.ValueMember = "Key"
        col.DisplayStyle = DataGridViewComboBoxDisplayStyle.[Nothing]
        col.ReadOnly = True
    End Sub
    ''' <summary>
    ''' Maps Ready codes to text: "A" shows All Benefits, "S" Some Benefits and "N" No Benefits.
    ''' </summary>
    Public Sub LoadReadyInGrid()
        Dim col As DataGridViewComboBoxColumn
        Dim Items As New Dictionary(Of String, String)
        Items.Add("A", "All Benefits")
        Items.Add("S", "Some Benefits")
        Items.Add("N", "No Benefits")
        col = CType(DGV.Columns(dgvCols.Ready), DataGridViewComboBoxColumn)
        col.DataSource = New BindingSource(Items, Nothing)
        col.DisplayMember = "Value"
        col.ValueMember = "Key"
        col.DisplayStyle = DataGridViewComboBoxDisplayStyle.[Nothing]
        col.ReadOnly = True
    End Sub
    ''' <summary>
    ''' Binds the termination reason list box and fills mdicTermReasons from the same sorted items,
    ''' mapping ExternalID to Description. The final entry, from an empty key to an empty text, lets
    ''' rows with an empty CertTermReason pass the lookups in LoadResults and RefreshGrid. Any other
    ''' code missing from this dictionary makes those lookups throw.
    ''' </summary>
    Private Sub LoadTerminationReason()
        Dim Items As WIC.LocalCache.DictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.TERMINATIONREASON, False, False)
        Items.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
        Dim Item As WIC.LocalCache.DictionaryListItem
        With lbTerminationReason
            ' A new BindingContext gives the list box its own currency manager, so its position is
            ' not tied to the form's binding context.
            .BindingContext = New BindingContext
            .DataSource = Items
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
            ' Setting SelectedIndex to -1 after binding clears the first item that binding
            ' selects, so a search starts with no reasons chosen.
            .SelectedIndex = -1
            .SelectedIndex = -1
            ' MultiSimple lets each click toggle one reason; Search reads SelectedItems to build
            ' the term ID list.
            .SelectionMode = SelectionMode.MultiSimple
        End With
        For Each Item In Items
            mdicTermReasons.Add(Item.ExternalID, Item.Description)
        Next
        mdicTermReasons.Add("", "")
    End Sub
    ''' <summary>
    ''' Re-fetches one household with the filters saved by the last Search and merges it into
    ''' mBoundTable. Rows are matched by STATEWICID: matching rows are updated in place, new ones
    ''' are imported, and rows of this household that are no longer returned are removed. A call
    ''' before any Search has no saved filters or bound table to work with.
    ''' </summary>
    Private Sub RefreshGrid(ByVal HouseholdID As String)
        Dim Validator As New WIC.Windows.FoodInstruments.BenefitValidatorSp
        ' Runs before the fetch, so whatever it changes for this household shows up in the rows
        ' read next.
        Validator.UpdateBatchIssueResolution("", "", HouseholdID)
        Dim dtRefreshed As WIC.Participant.ds_ParticipantsForBatchDisplay.PARTICIPANTSFORBATCHDataTable
        ' Same call as LoadResults, except that it passes HouseholdID instead of an empty string,
        ' to limit the result to that household. The saved LdtuBefore string is parsed back with
        ' CDate.
        Dim pfb As WIC.Participant.ParticipantsForBatch = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetParticipantsForBatch(mLastSearch_AgencyID,
                                                                                                                                   mLastSearch_ClinicId,
                                                                                                                                   CDate(mLastSearch_LdtuBefore),
                                                                                                                                   0,
                                                                                                                                   MaxRows + 1,
                                                                                                                                   mLastSearch_TermIds,
                                                                                                                                   MSearch_Userid,
                                                                                                                                   SelectedIssuanceType,
                                                                                                                                   HouseholdID,
                                                                                                                                   Today,
                                                                                                                                   mLastSearch_City,
                                                                                                                                   mLastSearch_ReadyStatus)
        dtRefreshed = New WIC.Participant.ds_ParticipantsForBatchDisplay.PARTICIPANTSFORBATCHDataTable
        Dim row As WIC.Participant.ds_uspGetParticipantsForBatch.dtGetParticipantsForBatchRow
        Dim NewRow, ExistingRow, MatchRow, BoundRow As WIC.Participant.ds_ParticipantsForBatchDisplay.PARTICIPANTSFORBATCHRow
        For Each row In pfb.MainDataSet.dtGetParticipantsForBatch.Rows
            ' Each service row becomes a display row carrying its term reason description; a
            ' CertTermReason missing from mdicTermReasons throws here.
            dtRefreshed.AddRow(row, mdicTermReasons.Item(row.CertTermReason))
        Next
        For Each NewRow In dtRefreshed.Rows
            ' CopyFrom keeps the same row object, so the grid stays bound to it. ImportRow is used
            ' for new rows because NewRow belongs to dtRefreshed and cannot be added to another
            ' table directly.
            ExistingRow = mBoundTable.FindBySTATEWICID(NewRow.STATEWICID)
            If ExistingRow IsNot Nothing Then
                ExistingRow.CopyFrom(NewRow)
            Else
                mBoundTable.ImportRow(NewRow)
            End If
        Next
        '
        '  Remove rows of the household that are no longer returned
        '
        For Each BoundRow In mBoundTable.Select("HouseHoldId = '" & Replace(HouseholdID, "'", "''") & "'")
            ' Select returns an array, so removing rows from mBoundTable inside this loop does not
            ' disturb the iteration. Single quotes in the household ID are doubled to keep the
            ' filter expression valid. A bound row with no match in the fresh result, such as a
            ' member who no longer meets the filters, is dropped.
            MatchRow = dtRefreshed.FindBySTATEWICID(BoundRow.STATEWICID)
            If MatchRow Is Nothing Then
                mBoundTable.Rows.Remove(BoundRow)
            End If
        Next
        ' ShowErrorsForSelectedRow is called directly here because DGV_SelectionChanged skips it
        ' while mRebinding is True.
        ReBindGrid()
        ShowErrorsForSelectedRow()
    End Sub

#Region "Form Behavior"
    ''' <summary>
    ''' EndSearch sits in Finally, so it runs even when BeginSearch or Search throws. Search catches
    ''' its own errors, so this handler mainly sees failures from BeginSearch.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            BeginSearch()
            Search()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            EndSearch()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the termination reason filter, saves all filters to the mLastSearch_ fields for later
    ''' RefreshGrid calls, clears mCurrentHouseholds for LoadResults to refill, and binds the result
    ''' to DGV through mBindingSource.
    ''' </summary>
    Private Sub Search()

        Dim ds As WIC.Participant.ds_uspGetParticipantsForBatch
        Dim LdtuBefore As DateTime
        Dim Selected As DateTime
        Dim TermIDs As String
        Dim DictionaryItem As WIC.LocalCache.DictionaryListItem
        Try
            TermIDs = ""
            ' The count is used as a Boolean, so any selection counts as True. For example,
            ' reasons with ExternalID "01" and "05" give "01,05" once the trailing comma is
            ' trimmed; no selection leaves "".
            If Me.lbTerminationReason.SelectedItems.Count Then
                For Each DictionaryItem In Me.lbTerminationReason.SelectedItems
                    TermIDs = TermIDs & DictionaryItem.ExternalID & ","
                Next DictionaryItem
                If TermIDs.EndsWith(",") Then
                    TermIDs = TermIDs.Substring(0, TermIDs.Length - 1)
                End If
            End If
            mLastSearch_TermIds = TermIDs
            mLastSearch_ClinicId = mACC.SelectedClinicID
            mLastSearch_AgencyID = mACC.SelectedAgencyID
            mLastSearch_City = mACC.SelectedCity
            mLastSearch_ReadyStatus = ReadyStatusFilter
            Selected = Now
            LdtuBefore = Today
            ' Today is midnight, so with a look-ahead of 7 days the cutoff is midnight seven days
            ' ahead. It is stored as a "yyyy-MM-dd HH:mm:ss" string that LoadResults and
            ' RefreshGrid parse back with CDate.
            LdtuBefore = LdtuBefore.AddDays(WIC.LocalCache.BusinessRules.BatchIssuanceLdtuLookAheadDays)
            mLastSearch_LdtuBefore = LdtuBefore.ToString("yyyy-MM-dd HH:mm:ss")
            mCurrentHouseholds.Clear()

            '
            ' Call the Web Service to fill the Dataset with an updated list of participants
            '
            Call SetErrorText("")

            ds = New WIC.Participant.ds_uspGetParticipantsForBatch

            ' LoadResults also assigns mBoundTable itself; the same table is assigned again here
            ' from its return value.
            mBoundTable = LoadResults(ds, mLastSearch_ReadyStatus)

            mBindingSource.DataSource = mBoundTable
            '
            ' Set the datagrid to use the columns defined for the grid from the designer
            '
            DGV.DataSource = mBindingSource
            ' Sorting by household puts the members of one household next to each other; the
            ' record count is taken from the grid rows after binding.
            Call DGV.Sort(colHouseHoldId, System.ComponentModel.ListSortDirection.Ascending)
            lblRecordsCountValue.Text = CStr(DGV.Rows.Count)

            ' Reset because the grid now shows a freshly loaded table.
            NumberOfCheckedRows = "0"  ' None Selected

            Call SetButtonsState()
        Catch Ex As Exception
            ' On failure the grid is unbound and mBoundTable is cleared, so no partial result
            ' stays on screen.
            Call SetErrorText("")
            DGV.DataSource = Nothing
            mBoundTable = Nothing
            Call HandleException(Ex, Me.Text)
        End Try


    End Sub
    ''' <summary>
    ''' Fetches all matching households, since the household argument is empty. It asks for MaxRows
    ''' + 1 rows so that going over the cap can be detected: with MaxRows at 500, a result of 501
    ''' rows triggers the too-many warning, while 0 rows triggers the no-records message. In both
    ''' cases the rows are still returned and bound. Each household ID is recorded once in
    ''' mCurrentHouseholds.
    ''' </summary>
    Private Function LoadResults(ByVal ds1 As WIC.Participant.ds_uspGetParticipantsForBatch, ByVal Status As String) As WIC.Participant.ds_ParticipantsForBatchDisplay.PARTICIPANTSFORBATCHDataTable
        Dim dt As WIC.Participant.ds_uspGetParticipantsForBatch.dtGetParticipantsForBatchDataTable
        Dim pfb As WIC.Participant.ParticipantsForBatch
        Dim row As WIC.Participant.ds_uspGetParticipantsForBatch.dtGetParticipantsForBatchRow
        Dim RecordCount As Integer
        Dim strMsg As String
        Dim HouseHoldID As String
        Dim ds_Return As WIC.Participant.ds_ParticipantsForBatchDisplay.PARTICIPANTSFORBATCHDataTable

        pfb = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetParticipantsForBatch(mLastSearch_AgencyID,
                                                                                     mLastSearch_ClinicId,
                                                                                     CDate(mLastSearch_LdtuBefore),
                                                                                     0,
                                                                                     MaxRows + 1,
                                                                                     mLastSearch_TermIds,
                                                                                     MSearch_Userid,
                                                                                     SelectedIssuanceType,
                                                                                     "",
                                                                                     Today,
                                                                                     mLastSearch_City,
                                                                                     Status)
        dt = pfb.MainDataSet.dtGetParticipantsForBatch
        RecordCount = dt.Rows.Count

        ds_Return = New WIC.Participant.ds_ParticipantsForBatchDisplay.PARTICIPANTSFORBATCHDataTable

        For Each row In dt.Rows
            HouseHoldID = row.HouseHoldId
            ' Contains is checked before Add, so mCurrentHouseholds holds each household ID only
            ' once, however many members it has.
            If mCurrentHouseholds.Contains(HouseHoldID) = False Then
                mCurrentHouseholds.Add(HouseHoldID)
            End If
            ds_Return.AddRow(row, mdicTermReasons.Item(row.CertTermReason))
        Next

        mBoundTable = ds_Return


        '
        '  Check for too many or no records found
        '
        If RecordCount > MaxRows Then
            ' The too-many message is filled in twice with MaxRows, formatted with thousands
            ' separators.
            strMsg = WIC.Common.ResourceManager.GetString(10649D, New String() {Format$(MaxRows, "#,0."), Format$(MaxRows, "#,0.")})
            MsgBox(strMsg, MsgBoxStyle.OkOnly, Me.Text)
        ElseIf RecordCount = 0 Then
            strMsg = WIC.Common.ResourceManager.GetString(10641D, Nothing)
            MsgBox(strMsg, MsgBoxStyle.OkOnly, Me.Text)
        End If

        Return ds_Return
    End Function

    ''' <summary>
    ''' mSkipCounting is True while each row's IsSelected cell is set and is reset in Finally;
    ''' CountCheckedRows then runs once for the whole change, even when setting a cell throws.
    ''' </summary>
    Private Sub chkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckedChanged
        Dim aChecked As Boolean
        Dim aRow As Windows.Forms.DataGridViewRow

        Try
            mSkipCounting = True

            aChecked = chkSelectAll.Checked
            For Each aRow In DGV.Rows
                aRow.Cells(dgvCols.IsSelected).Value = aChecked
            Next

        Finally
            mSkipCounting = False
            Call CountCheckedRows()
        End Try
    End Sub
    ''' <summary>
    ''' Every column except IsSelected has its edits canceled, so the checkbox is the only editable
    ''' cell.
    ''' </summary>
    Private Sub dgv_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGV.CellBeginEdit
        Try
            If e.ColumnIndex <> DGV.Columns(dgvCols.IsSelected).Index Then
                e.Cancel = True
            End If
        Catch Ex As Exception
            Call HandleException(Ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Requires READ access to feature WIC0026. In STATE mode the folder opens directly; otherwise
    ''' the location for mAgencyID and mClinicId must exist. A missing permission and an invalid
    ''' clinic show the same message, built from resource 5001 with #MSG# replaced by resource 5005.
    ''' mSettings is loaded here before DisplayParticipantFolderWindow reads its IsOnLine flag.
    ''' </summary>
    Private Sub OpenParticipantFolder()
        Try
            mSettings = New WIC.Common.SessionSettings
            mSettings = WIC.Common.SessionSettings.Load()


            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.READ, WIC.Security.FeatureTypeEnum.WIC0026) = True Then
                '
                '  If the form was invoked from the clinic menu, on online, check if a participant folder can be opened
                '  Cannot open a participant folder if staff is on vacation.
                '
                mParticipantListItem = DGV.CurrentRow.DataBoundItem.row

                If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.STATE Then
                    DisplayParticipantFolderWindow()
                Else
                    Dim Auth As New WIC.Shared.Security.AuthenticationManager
                    Dim Clinic As WIC.Security.Location

                    Clinic = Auth.Locations.GetLocation(mAgencyID, mClinicId)
                    Auth = Nothing

                    If Clinic Is Nothing Then
                        '
                        '   Not a valid clinic.  Do not open participant folder
                        '
                        MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5005D)), MsgBoxStyle.Exclamation, Me.Text)
                    Else
                        DisplayParticipantFolderWindow()
                    End If
                End If

            Else
                '
                '   User not authorized for this operation.
                '
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5005D)), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' Cleared in Finally, so no row reference outlives the call;
            ' DisplayParticipantFolderWindow reads the current row again itself.
            mParticipantListItem = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' StateWicIDCollection holds the time each STATEWICID was last opened, and a repeat within 10
    ''' seconds is blocked. Opened at 10:00:00, a second try at 10:00:07 gives a Diff of 7 and shows
    ''' the already-open message. A try at 10:00:12 gives 12, so the time is updated and the folder
    ''' opens. The message is built from the first name, the middle initial with a period when
    ''' present, and the last name.
    ''' </summary>
    Private Sub DisplayParticipantFolderWindow()
        Try
            '
            '  Check if the Folder is already open
            '
            mParticipantListItem = DGV.CurrentRow.DataBoundItem.row
            If Not StateWicIDCollection.Contains(mParticipantListItem.STATEWICID) Then
                StateWicIDCollection.Add(mParticipantListItem.STATEWICID, Now)
            Else
                '  Ignore if already open within past 10 seconds
                Dim Diff As Integer
                Diff = DateDiff(DateInterval.Second, CDate(StateWicIDCollection(mParticipantListItem.STATEWICID)), Now)
                If Diff > 10 Then
                    StateWicIDCollection(mParticipantListItem.STATEWICID) = Now
                Else
                    Dim TextMessage As String
                    TextMessage = mParticipantListItem.FIRSTNAME.Trim & " "
                    If mParticipantListItem.MIDDLEINITIAL.Trim.Length > 0 Then
                        TextMessage &= mParticipantListItem.MIDDLEINITIAL & ". "
                    End If
                    TextMessage &= mParticipantListItem.LASTNAME.Trim & "'s folder is already open."
                    MsgBox(TextMessage, MsgBoxStyle.Information, "Participant Folder")
                    Exit Sub
                End If
            End If

            ' Length is used as a Boolean, so a blank STATEWICID opens nothing.
            If mParticipantListItem.STATEWICID.Trim.Length Then
                ' In electronic file room mode the folder opens with "CLINIC". When online, the
                ' clinic's location decides between "CLINIC" and the application mode string. When
                ' not online, the application mode string is used.
                If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ELECTRONIC_FILE_ROOM Then
                    WIC.Shared.FolderManager.OpenParticipantFolder(WIC.Shared.FolderManager.CallerLocation.ClinicAdminForm,
                                                                   mParticipantListItem.STATEWICID,
                                                                   mParticipantListItem.AGENCYID,
                                                                   mParticipantListItem.CLINICID,
                                                                   "CLINIC",
                                                                   "")
                ElseIf mSettings.IsOnLine Then
                    Dim Auth As New WIC.Shared.Security.AuthenticationManager
                    Dim F As New DRALENIA.BPDS.DataAccess.Filters
                    Dim L As WIC.Security.Locations

                    F.Add(New DRALENIA.BPDS.DataAccess.Filter("ClinicId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, mClinicId), DRALENIA.BPDS.DataAccess.ComparerType.[And])
                    ' When the search finds no location, no folder opens and no message is shown.
                    ' When one is found, only the first location's CheckoutUser is checked.
                    L = Auth.Locations.Search(F)
                    '
                    '  Only One Location record for the ClinicId
                    '
                    If Not L Is Nothing AndAlso L.Count > 0 Then
                        '
                        '   By Caseload, open window to selected Case
                        '
                        If L(0).CheckoutUser <> "" Then
                            '
                            '   Staff is not on Vacation
                            '
                            WIC.Shared.FolderManager.OpenParticipantFolder(WIC.Shared.FolderManager.CallerLocation.ClinicAdminForm,
                                                                           mParticipantListItem.STATEWICID,
                                                                           mParticipantListItem.AGENCYID,
                                                                           mParticipantListItem.CLINICID,
                                                                           "CLINIC",
                                                                           "")

                        Else
                            '
                            '   Staff is on Vacation
                            '
                            WIC.Shared.FolderManager.OpenParticipantFolder(WIC.Shared.FolderManager.CallerLocation.ClinicAdminForm,
                                                                           mParticipantListItem.STATEWICID,
                                                                           mParticipantListItem.AGENCYID,
                                                                           mParticipantListItem.CLINICID,
                                                                           WIC.Common.Utilities.ApplicationModeString,
                                                                           "")
                        End If
                    End If
                Else
                    '
                    '   For some reason, at Online, staff has lost its Session Settings
                    '
                    WIC.Shared.FolderManager.OpenParticipantFolder(WIC.Shared.FolderManager.CallerLocation.ClinicAdminForm,
                                                                 mParticipantListItem.STATEWICID,
                                                                 mParticipantListItem.AGENCYID,
                                                                 mParticipantListItem.CLINICID,
                                                                 WIC.Common.Utilities.ApplicationModeString,
                                                                 "")
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            mParticipantListItem = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Skipped while mRebinding is True, so rebinding does not refresh the error box for each
    ''' interim selection.
    ''' </summary>
    Private Sub DGV_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV.SelectionChanged
        Try
            If Not mRebinding Then
                ShowErrorsForSelectedRow()
            End If

        Catch Ex As Exception
            Call HandleException(Ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the Issues text of the first selected row in the error box. When nothing is selected,
    ''' the method exits and the existing text stays as it is.
    ''' </summary>
    Private Sub ShowErrorsForSelectedRow()
        Dim StateWicId As String
        Dim Issues As String

        If DGV.SelectedRows IsNot Nothing Then
            If DGV.SelectedRows.Count = 0 Then
                Exit Sub
            End If
            Dim aRow As Windows.Forms.DataGridViewRow = DGV.SelectedRows(0)
            If (aRow Is Nothing) Then
                SetErrorText("")
                Exit Sub
            End If

            StateWicId = aRow.Cells(dgvCols.StateWicId).Value.ToString()
            Issues = aRow.Cells(dgvCols.Issues).Value.ToString()
            SetErrorText(Issues)
        End If
    End Sub
    ''' <summary>
    ''' Double-clicking the label toggles all reasons: with 3 of 8 selected it selects all 8, and
    ''' with all 8 selected it clears them. An empty list counts as all selected and is cleared.
    ''' </summary>
    Private Sub lblTermReasons_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTermReasons.DoubleClick
        Dim Selected As Integer
        Dim Count As Integer
        Try
            Selected = Me.lbTerminationReason.SelectedItems.Count
            If Selected <> Me.lbTerminationReason.Items.Count Then
                For Count = 0 To Me.lbTerminationReason.Items.Count - 1
                    Me.lbTerminationReason.SelectedIndices.Add(Count)
                Next Count
            Else
                Me.lbTerminationReason.ClearSelected()
            End If
        Catch ex As Exception
            Call HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Ctrl+A selects all of the error text; other keys are left to the text box.
    ''' </summary>
    Private Sub txtErrors_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtErrors.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.A Then txtErrors.SelectAll()
    End Sub
#End Region

End Class
