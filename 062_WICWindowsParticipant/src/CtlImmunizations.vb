' Shows a participant's immunization doses in a read-only grid, with one row per immunization
' series and one column per dated dose. It also lets staff add, edit and delete doses, set an
' immunization status and print a vaccine coverage report. Initialize loads the status list and
' all series from the local reference cache. OnSetControlValues then groups the participant's
' doses by series into mImmunizationListItems and rebuilds the grid from that map. Clicking a grid
' cell turns the cell position into an index in mImmunizationDoseItems, and the edit and delete
' handlers use that index.
#Region " Imports "

Imports WIC.Participant
Imports WIC.Windows.Common
Imports WIC.[Shared].Security
Imports CommonUtilities = WIC.Common.Utilities

#End Region

Public Class CtlImmunizations

#Region " Private Member Declarations "

    ' Constants
    Private Const MessageBoxCaption As String = "Immunizations"
    ''' <summary>
    ''' Screen position, X then Y, at which ShowImmunization places the immunization dialog.
    ''' </summary>
    Private Const X As Integer = 350
    Private Const Y As Integer = 500
    ''' <summary>
    ''' Size of the report parameter array built in btnPrintImm_Click, which fills slots 0 through
    ''' 18, so this must change whenever a parameter is added or removed.
    ''' </summary>
    Private Const ReportParameterCount As Integer = 19
    Private Const ReportTitle As String = "ReportTitle"
    Private Const ReportTitleValue As String = "Vaccine Coverage Report"
    Private Const ParticipantFirstName As String = "ParticipantFirstName"
    Private Const ParticipantMiddleInitial As String = "ParticipantMiddleInitial"
    Private Const ParticipantLastName As String = "ParticipantLastName"
    Private Const MailAddress As String = "MailAddress"
    Private Const MailCity As String = "MailCity"
    Private Const MailState As String = "MailState"
    Private Const MailZip As String = "MailZip"
    Private Const AgencyName As String = "AgencyName"
    Private Const AdministrationSitePhoneNumber As String = "AdministrationSitePhoneNumber"
    Private Const ClientDateOfBirth As String = "ClientDateOfBirth"
    Private Const ClientGender As String = "ClientGender"
    Private Const DateOfNextScheduledVisit As String = "DateOfNextScheduledVisit"
    Private Const AuthRepFirstName As String = "AuthRepFirstName"
    Private Const AuthRepMiddleInitial As String = "AuthRepMiddleInitial"
    Private Const AuthRepLastName As String = "AuthRepLastName"
    Private Const TimeOfNextScheduledVisit As String = "TimeOfNextScheduledVisit"
    Private Const ClientTelephone As String = "ClientTelephone"
    Private Const SummaryText As String = "SummaryText"
    ''' <summary>
    ''' External id used to look up the summary text for the printed report in the ReportSummaryText
    ''' dictionary category.
    ''' </summary>
    Private Const ReportSummarTextExternalId As Char = "1"c

    ''' <summary>
    ''' Smallest number of dose columns the grid shows, even when no series has that many doses.
    ''' </summary>
    Private Const MinDose As Integer = 7

    ' Collections
    Private mImmunizationSeriesItems As ImmunizationSeriesItems
    ''' <summary>
    ''' The participant's full dose list; mSelectedIndex and the delete handler index into this
    ''' collection.
    ''' </summary>
    Private mImmunizationDoseItems As ImmunizationDoseItems
    ''' <summary>
    ''' Map from series id to that series' doses, rebuilt in OnSetControlValues; its key order sets
    ''' the row order of the grid.
    ''' </summary>
    Private mImmunizationListItems As ImmunizationListItems

    ' Other
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Position of the chosen dose in mImmunizationDoseItems, or -1 when no dose cell is selected.
    ''' </summary>
    Private mSelectedIndex As Integer = -1
    Private mUtils As WIC.Common.Utilities
    ''' <summary>
    ''' Grid cell last read by GetSelectedIndex; the edit and delete handlers put the grid's focus
    ''' back on it afterwards.
    ''' </summary>
    Private mDataGridCell As System.Windows.Forms.DataGridCell

#End Region

#Region " Constructor "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
#End Region

#Region " Public Methods "
    ''' <summary>
    ''' Gives code outside this control access to the add button, the grid and the print button.
    ''' </summary>
    Public ReadOnly Property AddButton() As System.Windows.Forms.Button
        Get
            Return btnAddImmRecord
        End Get
    End Property

    Public ReadOnly Property ImmunizationGrid() As System.Windows.Forms.DataGrid
        Get
            Return dgImmunization
        End Get
    End Property

    Public ReadOnly Property PrintButton() As System.Windows.Forms.Button
        Get
            Return btnPrintImm
        End Get
    End Property
#End Region

#Region " Private Methods "

    'reference data
    Private Sub LoadImmunizationStatus()
        Dim statusList As WIC.LocalCache.DictionaryListItems
        Try
            ' The combo gets its own BindingContext so its current position is not shared with any
            ' other control bound to the same list; it stores ExternalID as the status code and
            ' shows Description.
            statusList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ImmunizationStatus, False, False)

            With cboImmunizationStatus
                .BindingContext = New BindingContext
                .DataSource = statusList
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
            End With

            ' Leaves the combo empty until OnSetControlValues selects the participant's status
            ' code.
            cboImmunizationStatus.SelectedIndex = -1

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        Finally
            statusList = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Returns the number of dose columns to build: the largest dose count of any series, but never
    ''' less than MinDose. For example, counts of 3 and 9 give 9, and counts of 2 and 4 give 7. The
    ''' counts include doses with no received date. If the map is Nothing, the handler reports the
    ''' error and 0 is returned.
    ''' </summary>
    Private Function GetMaxColumns() As Integer
        Dim maxCols, largestCol As Integer
        Dim doseItems As ImmunizationDoseItems
        Try

            For Each key As String In mImmunizationListItems.Keys
                doseItems = CType(mImmunizationListItems.Item(key), ImmunizationDoseItems)
                If doseItems.Count > largestCol Then
                    largestCol = doseItems.Count
                End If
            Next

            If largestCol > MinDose Then
                maxCols = largestCol
            Else
                maxCols = MinDose
            End If

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try

        Return maxCols
    End Function

    ''' <summary>
    ''' Adds a "Series" column plus "Dose 1" to "Dose N" columns, where N comes from GetMaxColumns,
    ''' to both the table and its style. For example, 7 gives eight columns. When GetMaxColumns
    ''' fails and returns 0, no columns are added.
    ''' </summary>
    Private Sub AddColumns(ByRef datagridTableStyle As System.Windows.Forms.DataGridTableStyle, ByVal dataTable As DataTable)
        Dim datacolumn As DataColumn

        Try
            Dim maxCols, i As Integer

            maxCols = 0
            maxCols = GetMaxColumns()

            If (maxCols >= MinDose) Then
                Dim currentColumn As Integer

                ' The loop runs from 0 to maxCols inclusive, so column 0 holds the series key and
                ' columns 1 to maxCols hold doses.
                For currentColumn = 0 To maxCols
                    datacolumn = New DataColumn
                    If (currentColumn > 0) Then
                        datacolumn.ColumnName = "Dose " + currentColumn.ToString
                    Else
                        datacolumn.ColumnName = "Series"
                    End If
                    ' Every column is 120 pixels wide and left-aligned; the style column is mapped
                    ' by the same name the DataColumn gets.
                    GuiUtils.AddTextboxColumnToTableStyle(datagridTableStyle, datacolumn.ColumnName, _
                            datacolumn.ColumnName, 120, 0, System.Windows.Forms.HorizontalAlignment.Left)
                    dataTable.Columns.Add(datacolumn)
                Next
            End If

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        Finally
            datacolumn = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Builds one row per series in map order. Column 0 holds the series id, and the dated doses
    ''' fill the next columns from left to right. AddColumns must run first, because cells are set
    ''' by position.
    ''' </summary>
    Private Sub AddRows(ByVal dataTable As DataTable)
        Dim dataRow As DataRow
        Dim key As String
        Dim currentColumn As Integer
        Dim item As ImmunizationDoseItem
        Dim onSiteSymbol As String

        Try

            For Each key In mImmunizationListItems.Keys

                dataRow = dataTable.NewRow
                dataRow.Item(0) = key
                ' Dose cells start at column 1. The counter moves on only for dated doses, so
                ' undated doses leave no gap: doses that are dated, undated and dated fill Dose 1
                ' and Dose 2.
                currentColumn = 1

                For Each item In CType(mImmunizationListItems.Item(key), ImmunizationDoseItems)
                    'If onsite add *
                    If item.IsReceivedOnsite Then
                        onSiteSymbol = "*"
                    Else
                        onSiteSymbol = ""
                    End If

                    ' Don't add the row if it was not given.
                    If item.ReceivedDate <> Nothing Then
                        ' The cell text is the short date, a space, the vaccine id, a space, and
                        ' "*" for a dose received onsite. The date check above compares against
                        ' the default Date value, which stands for "not given".
                        dataRow.Item(currentColumn) = item.ReceivedDate.ToShortDateString + " " + item.VaccineId + " " + onSiteSymbol
                        currentColumn += 1
                    End If
                Next

                ' Series with no dated doses are still added, so every loaded series shows as a
                ' row.
                dataTable.Rows.Add(dataRow)

            Next

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        Finally
            dataRow = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Opens the immunization dialog for mSelectedIndex and keeps showing it again until it returns
    ''' Cancel. After every non-Cancel result, the dialog's participant is copied back to this
    ''' control. Abort ends the loop right after that copy, and any other result shows the dialog
    ''' again for another entry.
    ''' </summary>
    Private Sub ShowImmunization()
        Try

            ' The dialog receives its participant and index before Initialize is called, and
            ' Initialize runs before the first ShowDialog.
            With New frmImmunization
                .SetDesktopLocation(X, Y)

                .Participant = mParticipant
                .SelectedIndex = mSelectedIndex
                .Initialize()

                Dim result As System.Windows.Forms.DialogResult = .ShowDialog

                Do While result <> System.Windows.Forms.DialogResult.Cancel
                    Me.Participant = .Participant
                    If result = System.Windows.Forms.DialogResult.Abort Then
                        Exit Do
                    End If
                    result = .ShowDialog
                Loop

                ' Clears the status bar message once the dialog is done, and the dialog is then
                ' disposed by hand.
                ClearEditMessage()

                .Dispose()

            End With

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Sets mSelectedIndex and the edit and delete buttons from the grid's current cell. The Series
    ''' column, a DBNull cell and a blank cell all clear the selection and turn both buttons off.
    ''' </summary>
    Private Sub GetSelectedIndex()
        Try
            mDataGridCell = dgImmunization.CurrentCell
            If (mDataGridCell.ColumnNumber > 0) And Not dgImmunization.Item(mDataGridCell) Is System.DBNull.Value Then

                Dim selectedValue As String = dgImmunization.Item(mDataGridCell)
                ' Reads the series id from column 0 of the same row, to find that series in
                ' mImmunizationListItems.
                Dim selectedSeriesID As String = dgImmunization.Item(mDataGridCell.RowNumber, 0)
                If selectedValue.Trim() <> String.Empty Then
                    For Each entry As System.Collections.DictionaryEntry In mImmunizationListItems
                        If entry.Key = selectedSeriesID Then
                            Dim doses As New ImmunizationDoseItems
                            doses = CType(entry.Value, ImmunizationDoseItems)
                            ' Grid columns start at 1 for doses, so column N maps to the Nth
                            ' dose with a received date in the series' dose list. That dose is
                            ' then located in the
                            ' participant's full list, because edit and delete work by index
                            ' into mImmunizationDoseItems.
                            Dim datedCount As Integer = 0
                            For Each dose As ImmunizationDoseItem In doses
                                If dose.ReceivedDate <> Nothing Then
                                    datedCount += 1
                                    If datedCount = mDataGridCell.ColumnNumber Then
                                        mSelectedIndex = mImmunizationDoseItems.IndexOf(dose)
                                        Exit For
                                    End If
                                End If
                            Next
                            ' Shows resource message 10131 in the first panel of the first status
                            ' bar found directly on the parent form.
                            For Each c As System.Windows.Forms.Control In Me.ParentForm.Controls
                                If TypeOf c Is StatusBar Then
                                    Dim rm As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
                                    CType(c, StatusBar).Panels(0).Text = rm.GetString(10131D)
                                    Exit For
                                End If
                            Next
                            btnEditImmRecord.Enabled = True
                            btnDelImmRecord.Enabled = True
                            Exit For
                        End If
                    Next
                Else
                    ' A blank dose cell is treated like no selection.
                    mSelectedIndex = -1
                    btnEditImmRecord.Enabled = False
                    btnDelImmRecord.Enabled = False
                    ClearEditMessage()
                End If
            Else
                'This check returns null value error if datagrid is empty and add button is clicked
                mSelectedIndex = -1
                btnEditImmRecord.Enabled = False
                btnDelImmRecord.Enabled = False
                ClearEditMessage()

            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from mImmunizationListItems. The DataSource is unbound first, a fresh
    ''' table and style are built, and then the new table is bound.
    ''' </summary>
    Private Sub PopulateImmunization()
        Dim dataTable As DataTable = New DataTable
        Dim datagridTableStyle As DataGridTableStyle = Nothing

        Try
            dgImmunization.DataSource = Nothing

            'create table
            dataTable = New DataTable()
            ' The table name and the style's MappingName must match, because the DataGrid applies
            ' a table style only to the table whose name equals its MappingName.
            dataTable.TableName = MessageBoxCaption

            'create table style
            datagridTableStyle = New DataGridTableStyle
            datagridTableStyle.RowHeadersVisible = False
            datagridTableStyle.MappingName = MessageBoxCaption

            'fill table and styles
            AddColumns(datagridTableStyle, dataTable)

            ' The old style is removed so that styles from earlier loads do not pile up.
            dgImmunization.TableStyles.Clear()
            dgImmunization.TableStyles.Add(datagridTableStyle)

            'add rows
            AddRows(dataTable)

            dgImmunization.ReadOnly = True
            dgImmunization.BindingContext = New BindingContext
            ' The grid is given a new BindingContext before binding, so it does not reuse the
            ' position held from the previous table.
            dgImmunization.DataSource = dataTable
            dgImmunization.Refresh()

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        Finally
            'clean
            dataTable.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the dialog in add mode if the staff member has FullAccess or ReadWrite, or Administer,
    ''' on the immunization status feature. Otherwise it shows message template 5001 with its
    ''' "#MSG#" placeholder replaced by resource message 5052.
    ''' </summary>
    Private Sub AddImmunization()
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission( _
                (WIC.Security.AccessLevelTypeEnum.FullAccess Or WIC.Security.AccessLevelTypeEnum.ReadWrite), _
                WIC.Security.FeatureTypeEnum.AdministerUpdateParticipantImmStatus) Or _
                ApplicationManager.CurrentStaffMember.HasPermission( _
                WIC.Security.AccessLevelTypeEnum.Administer, _
                WIC.Security.FeatureTypeEnum.AdministerUpdateParticipantImmStatus) Then
                ' Resets the index so the dialog is not handed the dose that was last selected in
                ' the grid.
                mSelectedIndex = -1
                ShowImmunization()

            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5052D)), _
                        MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    'reference data
    Private Function GetAgencyName(ByVal agencyId As String) As String
        ' Looks up an agency's name by id in the cached agency table. It returns an empty string
        ' when there is no match or the lookup fails.
        Dim foundAgencyName As String = String.Empty
        Dim allAgencies As New Utilities.Agencies
        Dim localReferenceData As New LocalCache.LocalReferenceData
        Dim agencies As Utilities.Agencies
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters

        Try
            localReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.Agencies, _
                    Utilities.Mapping.AgencyMapping.GetMappings(), allAgencies, Nothing, False)

            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, agencyId), _
                    DRALENIA.BPDS.DataAccess.ComparerType.[And])

            ' After the filtered search, the loop below checks the id again and takes the first
            ' agency that matches.
            agencies = allAgencies.Search(filters)

            For Each agency As Utilities.Agency In agencies
                If agency.AgencyId = agencyId Then
                    foundAgencyName = agency.Name
                    Exit For
                End If
            Next

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            allAgencies = Nothing
            agencies = Nothing
            filters = Nothing
        End Try

        Return foundAgencyName
    End Function


    ''' <summary>
    ''' Blanks the first panel of the first StatusBar that sits directly in the parent form's
    ''' Controls. There is no Try block, so a missing parent form throws to the caller.
    ''' </summary>
    Private Sub ClearEditMessage()
        Dim c As System.Windows.Forms.Control
        Dim rm As WIC.Common.ResourceManager

        For Each c In Me.ParentForm.Controls
            If TypeOf c Is StatusBar Then
                rm = New WIC.Common.ResourceManager
                CType(c, StatusBar).Panels(0).Text = ""
                Exit For
            End If
        Next
    End Sub
#End Region

#Region " Protected Methods "
    ''' <summary>
    ''' Copies the combo's status code to the child record only if a status is selected and it
    ''' differs from the stored code. When it does, the update date is set to today, so re-saving
    ''' the same status leaves that date unchanged.
    ''' </summary>
    Protected Overrides Sub OnGetControlValues()

        If Not mParticipant.Child Is Nothing Then
            If Me.cboImmunizationStatus.SelectedIndex <> -1 AndAlso _
                mParticipant.Child.ImmunizationStatusCode <> Me.cboImmunizationStatus.SelectedValue Then

                mParticipant.Child.ImmunizationStatusCode = CType(Me.cboImmunizationStatus.SelectedValue, String)
                mParticipant.Child.ImmunizationStatusUpdateDate = Date.Today

            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the status combo and rebuilds the series-to-doses map and the grid from the current
    ''' participant. Initialize must run first, because the loop reads mImmunizationSeriesItems.
    ''' </summary>
    Protected Overrides Sub OnSetControlValues()

        Try

            If Not mParticipant.Child Is Nothing Then
                ' An empty stored status code leaves the combo as it is.
                If mParticipant.Child.ImmunizationStatusCode <> String.Empty Then
                    Me.cboImmunizationStatus.SelectedValue = CType(mParticipant.Child.ImmunizationStatusCode, String)
                End If
            End If

            mImmunizationDoseItems = mParticipant.ImmunizationDoseItems
            mImmunizationListItems = New ImmunizationListItems

            Dim sid As ImmunizationSeriesItem
            ' Every series from the reference data gets an entry, so the grid lists every series
            ' even when the participant has no doses for it.
            For Each sid In mImmunizationSeriesItems
                If Not (mImmunizationDoseItems Is Nothing) Then
                    mImmunizationListItems.Add(sid.SeriesId, mImmunizationDoseItems.FilterBySeriesId(sid.SeriesId))
                Else
                    ' With no dose list, each series maps to an empty collection, so rows still
                    ' appear with only the Series column filled.
                    mImmunizationListItems.Add(sid.SeriesId, New ImmunizationDoseItems)
                End If
            Next

            PopulateImmunization()

            'disable Edit and Del buttons when control is entered
            btnEditImmRecord.Enabled = False
            ' The old selection indexes into the previous dose list, so edit and delete stay off
            ' until a cell is clicked again.
            btnDelImmRecord.Enabled = False

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the control before any participant is shown: it sets the button layout, binds the
    ''' status combo and loads every immunization series from the local reference cache.
    ''' </summary>
    Public Sub Initialize()
        Try

            ' The close button is hidden in both branches; only view-only mode also docks the
            ' button panel to the right.
            If IsViewOnly Then
                btnClose.Visible = False
                pnlPFButtons.Dock = System.Windows.Forms.DockStyle.Right
            Else
                btnClose.Visible = False
            End If

            LoadImmunizationStatus()

            ' load all series id
            mImmunizationSeriesItems = New ImmunizationSeriesItems
            ' The series loaded here supply the row keys that OnSetControlValues uses for every
            ' participant.
            Dim lrd As New LocalCache.LocalReferenceData
            lrd.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ImmunizationSeries, WIC.Participant.Mapping.ImmunizationSeriesItemMapping.GetMappings(), mImmunizationSeriesItems, Nothing, False)
            lrd = Nothing

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when value is False. In that case the buttons, combo and grid take the value of
    ''' IsEnabled rather than the value passed in. A True value changes nothing except the focus
    ''' step below.
    ''' </summary>
    Public Overrides Sub EnableControls(ByVal value As Boolean)
        Try
            If Not value Then
                'disable all
                If IsViewOnly Then
                    btnClose.Visible = value
                    pnlPFButtons.Dock = System.Windows.Forms.DockStyle.Right
                End If
                btnAddAppt.Enabled = IsEnabled
                btnAddImmRecord.Enabled = IsEnabled
                btnEditImmRecord.Enabled = IsEnabled
                btnDelImmRecord.Enabled = IsEnabled
                cboImmunizationStatus.Enabled = IsEnabled
                btnPrintImm.Enabled = IsEnabled
                dgImmunization.Enabled = IsEnabled
            End If

            ' Focus moves to the add-appointment button whenever IsEnabled is set.
            If IsEnabled Then
                btnAddAppt.Focus()
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub


#End Region

#Region " Event Handlers "


    ''' <summary>
    ''' Opens the appointment scheduling dialog for this participant's household and state id, if
    ''' the staff member has FullAccess or ReadWrite on ScheduleAppointments. Otherwise it shows
    ''' message 5001 filled with message 5017.
    ''' </summary>
    Private Sub btnAddAppt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAppt.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmApptToSchdule As New WIC.Windows.Calendar.frmAppointmentsToSchedule()

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.FullAccess Or WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.ScheduleAppointments) Then

                frmApptToSchdule.HouseHoldId = mParticipant.Household.HouseholdId
                frmApptToSchdule.StateWicId = mParticipant.Member.StateWicId
                frmApptToSchdule.ShowDialog()

            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5017D)), _
                        MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        Finally
            ' The dialog is disposed and the cursor restored whether or not it was shown.
            frmApptToSchdule.Dispose()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Shows the wait cursor while AddImmunization runs its permission check and dialog, and
    ''' restores the cursor afterwards.
    ''' </summary>
    Private Sub btnAddImmRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddImmRecord.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            AddImmunization()

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Tracks the selected dose only in Entry mode. Without the Administer permission, only the
    ''' edit button is turned off here and mSelectedIndex is left unchanged.
    ''' </summary>
    Private Sub dgImmunization_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgImmunization.CurrentCellChanged
        If CommonUtilities.ApplicationMode <> CommonUtilities.ApplicationModeType.Entry Then
            Return
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            'enable EditImmrecord button only if the staff has permissions
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Administer, WIC.Security.FeatureTypeEnum.AdministerUpdateParticipantImmStatus) Then
                GetSelectedIndex()
            Else
                btnEditImmRecord.Enabled = False
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Edits the dose at mSelectedIndex, which GetSelectedIndex set when the cell was clicked.
    ''' Afterwards the focus is put back on the cell that was current before the dialog opened.
    ''' </summary>
    Private Sub btnEditImmRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditImmRecord.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Administer, WIC.Security.FeatureTypeEnum.AdministerUpdateParticipantImmStatus) Then
                ShowImmunization()

                'retain the current focus cell
                dgImmunization.CurrentCell = mDataGridCell

            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5053D)), _
                    MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected dose once the user confirms. The confirm box uses DefaultButton2, so
    ''' pressing Enter answers No.
    ''' </summary>
    Private Sub btnDelImmRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelImmRecord.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Administer, WIC.Security.FeatureTypeEnum.AdministerUpdateParticipantImmStatus) Then
                If MsgBox(mResourceManager.GetString(5055D), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, MessageBoxCaption) _
                                    = MsgBoxResult.Yes Then

                    ' The dose is deleted through the service agent first, and only then removed
                    ' from the participant's list at the same index, so both steps use the index
                    ' before it shifts.
                    ServiceAgents.Instance.ParticipantServicesAgent.DeleteImmunizationDose(mImmunizationDoseItems.Item(mSelectedIndex))
                    mParticipant.ImmunizationDoseItems.RemoveAt(mSelectedIndex)

                    'clear it to fill it in set control values so it gets refreshed from data store
                    mImmunizationListItems.Clear()

                    ' The map is cleared and the participant assigned again, so the grid is
                    ' rebuilt from the shortened dose list; the status bar message is then
                    ' cleared.
                    Me.Participant = mParticipant

                    ClearEditMessage()

                Else  'retain the current focus cell
                    ' On No, the focus goes back to the cell that was selected.
                    dgImmunization.CurrentCell = mDataGridCell
                End If
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5054D)), _
                MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Builds the 19 named report parameters in a fixed slot order and sends the vaccine coverage
    ''' report, with the participant's doses as its data, to the report printer in portrait,
    ''' one-sided.
    ''' </summary>
    Private Sub btnPrintImm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintImm.Click
        Me.Cursor = Cursors.WaitCursor

        ' create instances the dto and form
        Dim form As New Reporting.ReportEngine
        Dim psettings As New Reporting.PrintSettings
        Dim reportparameter As New WIC.Reporting.ReportParameter

        Try
            ' create an array of parameters
            Dim reportParameters As WIC.Reporting.ReportParameter() = _
                CType(Array.CreateInstance(reportparameter.GetType, ReportParameterCount), WIC.Reporting.ReportParameter())

            ' Each slot gets a new ReportParameter whose Name is one of the constants above.
            reportParameters(0) = New WIC.Reporting.ReportParameter
            reportParameters(0).Name = ReportTitle
            reportParameters(0).Value = ReportTitleValue

            reportParameters(1) = New WIC.Reporting.ReportParameter
            reportParameters(1).Name = ParticipantFirstName
            reportParameters(1).Value = mParticipant.Member.FirstName

            reportParameters(2) = New WIC.Reporting.ReportParameter
            reportParameters(2).Name = ParticipantMiddleInitial
            reportParameters(2).Value = mParticipant.Member.MiddleInitial

            reportParameters(3) = New WIC.Reporting.ReportParameter
            reportParameters(3).Name = ParticipantLastName
            reportParameters(3).Value = mParticipant.Member.LastName

            reportParameters(4) = New WIC.Reporting.ReportParameter
            reportParameters(4).Name = MailAddress
            reportParameters(4).Value = mParticipant.Household.MailAddress

            reportParameters(5) = New WIC.Reporting.ReportParameter
            reportParameters(5).Name = MailCity
            reportParameters(5).Value = mParticipant.Household.MailCity

            reportParameters(6) = New WIC.Reporting.ReportParameter
            reportParameters(6).Name = MailState
            reportParameters(6).Value = mParticipant.Household.MailState

            reportParameters(7) = New WIC.Reporting.ReportParameter
            reportParameters(7).Name = MailZip
            reportParameters(7).Value = mParticipant.Household.MailZip

            Dim lrd As New WIC.LocalCache.LocalReferenceData
            Dim ss As New WIC.Utilities.ServiceSites
            Dim f As New DRALENIA.BPDS.DataAccess.Filters
            ' The service site is found by the participant's agency id and clinic id. Item 0 below
            ' gives the agency name and phone number. If no site matches, reading item 0 fails,
            ' the handler reports the error and nothing is printed.
            f.Add(New DRALENIA.BPDS.DataAccess.Filter("AGENCYID", DRALENIA.BPDS.DataAccess.OperatorType.Equal, mParticipant.Member.AgencyId), DRALENIA.BPDS.DataAccess.ComparerType.[And])
            f.Add(New DRALENIA.BPDS.DataAccess.Filter("SERVICESITEID", DRALENIA.BPDS.DataAccess.OperatorType.Equal, mParticipant.Member.ClinicId), DRALENIA.BPDS.DataAccess.ComparerType.[And])
            lrd.GetData(LocalCache.LocalReferenceData.TableEnum.ServiceSites, Utilities.Mapping.ServiceSiteMapping.GetMappings(), ss, f, False)

            reportParameters(8) = New WIC.Reporting.ReportParameter
            reportParameters(8).Name = AgencyName
            reportParameters(8).Value = ss.Item(0).Name

            reportParameters(9) = New WIC.Reporting.ReportParameter
            reportParameters(9).Name = AdministrationSitePhoneNumber
            reportParameters(9).Value = ss.Item(0).Telephone

            ss = Nothing

            reportParameters(10) = New WIC.Reporting.ReportParameter
            reportParameters(10).Name = ClientDateOfBirth

            Dim tempString As String = ""
            ' Formats the birth date as two-digit month, slash, two-digit day, slash, year. For
            ' example, month 3 and day 7 give "03/07/" followed by the year.
            tempString = CStr(IIf(mParticipant.Member.DateOfBirth.Month < 10, "0", "") & mParticipant.Member.DateOfBirth.Month.ToString & "/") _
                        & CStr(IIf(mParticipant.Member.DateOfBirth.Day < 10, "0", "") & mParticipant.Member.DateOfBirth.Day.ToString & "/") _
                        & mParticipant.Member.DateOfBirth.Year.ToString
            reportParameters(10).Value = tempString

            reportParameters(11) = New WIC.Reporting.ReportParameter
            reportParameters(11).Name = ClientGender
            reportParameters(11).Value = mParticipant.Member.GenderCode

            reportParameters(12) = New WIC.Reporting.ReportParameter
            reportParameters(12).Name = DateOfNextScheduledVisit

            Dim dateString As String = ""
            Dim timeString As String = ""

            Dim ctl As New WIC.Windows.Calendar.ctlAppointments()
            ' Gets the household's schedules for the participant's agency and clinic, to find the
            ' next visit.
            Dim schedules As WIC.Calendar.ScheduleListItems = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetSchedules( _
                        mParticipant.Member.AgencyId, mParticipant.Member.ClinicId, Nothing, mParticipant.Household.HouseholdId, 0)

            ' Schedules are sorted ascending by Date before they are filtered, so item 0 of what
            ' remains is taken as the earliest visit on or after today.
            schedules.Sort("Date", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            Dim filter As New DRALENIA.BPDS.DataAccess.Filters
            filter.Add(New DRALENIA.BPDS.DataAccess.Filter("Date", DRALENIA.BPDS.DataAccess.OperatorType.GreaterThanOrEqual, Today), DRALENIA.BPDS.DataAccess.ComparerType.[And])
            schedules = schedules.Search(filter)

            ' With no upcoming schedule, both the date and time parameters stay empty.
            If schedules.Count > 0 Then
                With schedules.Item(0)
                    dateString = CStr(IIf(.Date.Month < 10, "0", "") & .Date.Month.ToString & "/") _
                                    & CStr(IIf(.Date.Day < 10, "0", "") & .Date.Day.ToString & "/") _
                                    & .Date.Year.ToString

                    ' The time of the next visit is always sent as an empty string.
                    timeString = ""
                End With
            End If

            schedules = Nothing
            reportParameters(12).Value = dateString

            reportParameters(13) = New WIC.Reporting.ReportParameter
            reportParameters(13).Name = AuthRepFirstName
            reportParameters(13).Value = mParticipant.Household.AuthRepFirstName

            reportParameters(14) = New WIC.Reporting.ReportParameter
            reportParameters(14).Name = AuthRepMiddleInitial
            reportParameters(14).Value = mParticipant.Household.AuthRepMiddleInitial

            reportParameters(15) = New WIC.Reporting.ReportParameter
            reportParameters(15).Name = AuthRepLastName
            reportParameters(15).Value = mParticipant.Household.AuthRepLastName

            reportParameters(16) = New WIC.Reporting.ReportParameter
            reportParameters(16).Name = TimeOfNextScheduledVisit
            reportParameters(16).Value = timeString

            reportParameters(17) = New WIC.Reporting.ReportParameter
            reportParameters(17).Name = ClientTelephone
            reportParameters(17).Value = mParticipant.Household.Telephone1

            reportParameters(18) = New WIC.Reporting.ReportParameter
            reportParameters(18).Name = SummaryText
            ' The summary text is the description of the ReportSummaryText dictionary entry whose
            ' external id is ReportSummarTextExternalId.
            reportParameters(18).Value = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ReportSummaryText, ReportSummarTextExternalId, False)

            ' Sends the report to the Report printer type with the count argument 1, portrait and
            ' one-sided.
            WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New VaccineCoverageReportDefinition(mParticipant.ImmunizationDoseItems, reportParameters), WIC.[Shared].Settings.PrinterType.Report, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.OneSide)

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        Finally
            reportparameter = Nothing
            psettings = Nothing
            form = Nothing

            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Handles key presses from both the grid and the status combo. In Entry mode, pressing Enter
    ''' starts the add flow, which still checks the staff member's permission.
    ''' </summary>
    Private Sub dgImmunization_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgImmunization.KeyPress, cboImmunizationStatus.KeyPress
        If CommonUtilities.ApplicationMode <> CommonUtilities.ApplicationModeType.Entry Then
            Return
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            If e.KeyChar = ChrW(System.Windows.Forms.Keys.Enter) Then
                AddImmunization()
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
