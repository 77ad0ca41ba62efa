' Shows one day's appointments and group-class enrollments for a chosen clinic and resource in a
' grid, beside a month calendar coloured by booking state, and lets staff confirm, mark kept,
' delete, reschedule and print them. Load fills the clinic and resource combos, sets the calendar
' range and month scrollbar, colours the calendar and builds the grid style, then fills the grid.
' After that, a change of active day, clinic or resource runs DisplaySchedules again, which
' re-queries the calendar service and rebinds mScheduleListItems. The current row is mirrored in
' mScheduleListItem for single-row actions, while MultipleSelectionInGrid gathers multi-row
' selections into mSelectedListItems. mDoNotPingDataBase lets month scrolling move the calendar
' without a schedule query.
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports DRALENIA.BPDS
Imports WIC.Calendar
Imports WIC.Common
Imports WIC.Shared.Security
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports WIC.Shared.Settings
Imports WIC.Windows.Reporting.IPrintSettingsExtensions
Imports WIC.Common.Utilities
Imports System.Text

Namespace WIC.Windows.Calendar
    Public Class frmViewAppointments

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

        End Sub

#Region " Class Level Variables and constants. "

        ''' <summary>
        ''' Form caption, assigned on Load; message boxes and HandleException calls pass Me.Text, so
        ''' this is also their title.
        ''' </summary>
        Private Const Title As String = "View Appointments for Date"


        ' Table Mapping
        Private Const TableMappingName As String = "ScheduleListItems"

        ' Column names & headings.

        Private Const FormattedTimeColumnName As String = "FormattedTime"
        ''' <summary>
        ''' FormattedTime is the column the grid shows, but Time holds the raw time string and is
        ''' what sorting uses; both sort paths redirect a FormattedTime request to Time.
        ''' </summary>
        Private Const TimeColumnName As String = "Time"
        Private Const TimeColumnHeading As String = "Time"
        Private Const TimeColumnWidth As Integer = 60

        ''' <summary>
        ''' Each group pairs a ScheduleListItem property name with a grid heading and a width.
        ''' LoadGridLayout adds the columns in this order, and that order is the left-to-right order
        ''' in the grid.
        ''' </summary>
        Private Const StateWicIdColumnName As String = "StateWicId"
        Private Const StateWicIdColumnHeading As String = "State WIC ID"
        Private Const StateWicIdColumnWidth As Integer = 75

        Private Const HouseholdIdColumnName As String = "Householdid"
        Private Const HouseholdIdColumnHeading As String = "Household ID"
        Private Const HouseholdIdColumnWidth As Integer = 75

        Private Const MemberColumnName As String = "MemberName"
        Private Const MemberColumnHeading As String = "Member Name"
        Private Const MemberColumnWidth As Integer = 135

        Private Const TelephoneColumnName As String = "Telephone"
        Private Const TelephoneColumnHeading As String = "Telephone"
        Private Const TelephoneColumnWidth As Integer = 100

        Private Const CommentColumnName As String = "Comment"
        Private Const CommentColumnHeading As String = "Comment"
        Private Const CommentColumnWidth As Integer = 100

        Private Const AuthRepColumnName As String = "AuthRepName"
        Private Const AuthRepColumnHeading As String = "Authorized Representative"
        Private Const AuthRepColumnWidth As Integer = 140

        Private Const ApptTypeColumnName As String = "Typedescription"
        Private Const ApptTypeColumnHeading As String = "Appt Type"
        Private Const ApptTypeColumnWidth As Integer = 90

        Private Const DurationColumnName As String = "Duration"
        Private Const DurationColumnHeading As String = "Duration"
        Private Const DurationColumnWidth As Integer = 50

        Private Const TopicColumnName As String = "GroupTopic"
        Private Const TopicColumnHeading As String = "Group Topic"
        Private Const TopicColumnWidth As Integer = 80

        Private Const LanguageColumnName As String = "Language"
        Private Const LanguageColumnHeading As String = "Language"
        Private Const LanguageColumnWidth As Integer = 60

        ''' <summary>
        ''' Confirmed and Kept are added as check-box columns bound to the flags that
        ''' btnConfirm_Click and btnMarkKept_Click change.
        ''' </summary>
        Private Const ConfirmedColumnName As String = "IsConfirmed"
        Private Const ConfirmedColumnHeading As String = "Confirmed"
        Private Const ConfirmedColumnWidth As Integer = 60

        Private Const KeptColumnName As String = "IsScheduleKept"
        Private Const KeptColumnHeading As String = "Kept"
        Private Const KeptColumnWidth As Integer = 60

        ''' <summary>
        ''' Confirmed Date and Confirmed Comment are shown only under the confirmed-dialog business
        ''' rule, the same rule that makes confirming go through ShowConfirmDialog, which fills
        ''' these fields.
        ''' </summary>
        Private Const ConfirmedDateColumnName As String = "ConfirmedDate"
        Private Const ConfirmedDateColumnHeading As String = "Confirmed Date"
        Private Const ConfirmedDateColumnWidth As Integer = 85

        Private Const ConfirmedCommentColumnName As String = "ConfirmedComment"
        Private Const ConfirmedCommentColumnHeading As String = "Confirmed Comment"
        Private Const ConfirmedCommentColumnWidth As Integer = 200
        ' Constant used for reporting
        Private Const ReportParameterCount = 3

        ' Used to check for no printer selected.
        Private Const NoPrinterValue As String = "[None]"

        ' Class Level Variables.
        Private mAgencyId As String
        Public mHouseholdId As String
        Private mSelectedValue As Boolean

        ''' <summary>
        ''' Rebuilt on every MultipleSelectionInGrid call, holding the selected rows in grid order.
        ''' </summary>
        Private mSelectedListItems As New ScheduleListItems
        ''' <summary>
        ''' The list bound to dgAppointments. Grid row numbers (CurrentCell.RowNumber, mSelectedRow)
        ''' are used directly as indexes into it.
        ''' </summary>
        Private mScheduleListItems As New ScheduleListItems
        ''' <summary>
        ''' Item of the current row, set by DisplaySchedules and dgAppointments_SelectionChanged.
        ''' Delete, reschedule, print notice and single-row confirm and kept all act on it.
        ''' </summary>
        Private mScheduleListItem As ScheduleListItem
        Private mResourceManager As ResourceManager
        ''' <summary>
        ''' Validation errors for the current action. Each action clears it first; a failed check
        ''' adds a rule and throws it inside a FormVerificationException, which the action's Catch
        ''' passes to HandleException.
        ''' </summary>
        Private mBrokenRules As New DRALENIA.BPDS.Rules
        Private mDoNotPingDataBase As Boolean  ' don't ping database if we're going back in time 
        ''' <summary>
        ''' Sort state passed to GuiUtils.SortDataGrid on each sort. The header-click handler reads
        ''' mSortColumn and mSortDirection back after the call.
        ''' </summary>
        Private mSortDirection As SortDirection
        Private mSortColumn As String
        ''' <summary>
        ''' Clinic used by ColorCodeCalendar. It starts as the staff member's location clinic and
        ''' follows cboClinic after each change.
        ''' </summary>
        Private mClinicId As String
        ''' <summary>
        ''' Row to reselect after a reload. It is -1 until Load sets it to 0, goes back to 0 when
        ''' day, clinic or resource changes, and is clamped to the last row in DisplaySchedules.
        ''' </summary>
        Private mSelectedRow As Long = -1
        Private mRowSelected As Integer = 0
        Private mLastSelectedAdjId As Long = -1
        Private mIsScheduleConfirmed As Boolean = False
        Private mScheduleConfirmedDate As Date = Nothing
        Private mScheduleConfirmedComment As String = String.Empty

        ''' <summary>
        ''' Row indexes found selected by the last IsGridItemSelected call.
        ''' </summary>
        Private SelectedItems As System.Collections.ArrayList
        ''' <summary>
        ''' Column and direction of the user's last header-click sort, reapplied by DisplaySchedules
        ''' after each reload. An empty column means the default sort on Time is used instead.
        ''' </summary>
        Private mLastSortedColumn As String = String.Empty
        Private mLastSortDirection As Integer

        ''' <summary>
        ''' Set by MouseDown when the press lands on a column border, so the following MouseClick
        ''' does not sort. It is cleared after every click.
        ''' </summary>
        Private IsGridResize As Boolean = False

#End Region

#Region " Private properties "
        ''' <summary>
        ''' Set before the form loads. LoadClinics filters sites by it, and resource, schedule and
        ''' calendar-colouring calls pass it; rescheduling refuses rows whose AgencyId differs from
        ''' it.
        ''' </summary>
        Public Property AgencyId() As String
            Get
                Return mAgencyId
            End Get
            Set(ByVal Value As String)
                mAgencyId = Value
            End Set
        End Property

        Public Property HouseholdId() As String
            Get
                Return mHouseholdId
            End Get
            Set(ByVal Value As String)
                mHouseholdId = Value
            End Set
        End Property

#End Region
#Region " Private methods "
        ''' <summary>
        ''' Binds cboClinic to the locally cached service sites of mAgencyId, shown as "id - name",
        ''' and preselects mClinicId. The change handler is detached for the whole bind so that
        ''' filling the combo does not reload resources and schedules. The Finally block reattaches
        ''' it even when loading throws.
        ''' </summary>
        Private Sub LoadClinics()

            Try

                RemoveHandler Me.cboClinic.SelectedIndexChanged, AddressOf Me.cboClinic_SelectedIndexChanged

                Dim serviceSites As New Utilities.ServiceSites

                Dim lrd As New LocalCache.LocalReferenceData
                Dim filters As New Filters

                ' Reads the whole service-site table from the local reference cache; the agency
                ' filter is applied afterwards in memory by Search.
                lrd.GetData(LocalCache.LocalReferenceData.TableEnum.ServiceSites, _
                                Utilities.Mapping.ServiceSiteMapping.GetMappings, _
                                serviceSites, _
                                Nothing, _
                                False)

                Dim sb As StringBuilder
                filters.Add(New Filter("AgencyId", OperatorType.Equal, mAgencyId), ComparerType.And)
                serviceSites = serviceSites.Search(filters)

                ' With no sites for the agency the combo is left unbound, so SelectedValue stays
                ' Nothing and DisplaySchedules skips its query.
                If serviceSites.Count > 0 Then
                    For Each serviceSite As Utilities.ServiceSite In serviceSites
                        ' The site's Name property itself is rewritten so that DisplayMember shows
                        ' both parts; for example, id 12 with name Main becomes "12 - Main".
                        sb = New StringBuilder()
                        With sb
                            .Append(serviceSite.ServiceSiteId)
                            .Append(" - ")
                            .Append(serviceSite.Name)
                        End With
                        serviceSite.Name = sb.ToString()
                    Next
                    sb = Nothing

                    With Me.cboClinic
                        ' A fresh BindingContext gives this combo its own position, independent of
                        ' other controls bound through the form's context.
                        .BindingContext = New BindingContext()
                        .DataSource = serviceSites
                        .ValueMember = "ServiceSiteId"
                        .DisplayMember = "Name"
                    End With
                    Me.cboClinic.SelectedValue = mClinicId
                End If

            Catch ex As Exception
                Throw ex
            Finally
                AddHandler Me.cboClinic.SelectedIndexChanged, AddressOf Me.cboClinic_SelectedIndexChanged
            End Try
        End Sub

        ''' <summary>
        ''' Fetches the agency's appointment resources from the calendar service, adds an "All
        ''' Resources" entry with id 0 at the top and binds cboResource with that entry selected.
        ''' The change handler is detached during the bind, so a reload triggered by a clinic change
        ''' does not display schedules a second time.
        ''' </summary>
        Private Sub LoadResources()

            Dim Resources As New AppointmentResources
            Dim lrd As New LocalCache.LocalReferenceData

            Dim Filters As New Filters
            Dim ResourceSchedules As New ResourceSchedules
            Dim PropertyTranslator As New Translator

            Try

                RemoveHandler Me.cboResource.SelectedIndexChanged, AddressOf cboResource_SelectedIndexChanged

                Resources = ServiceAgents.Instance.CalendarServicesAgent.GetAppointmentResources(mAgencyId)
                Dim resource As New AppointmentResource
                resource.AppointmentResourceId = 0
                resource.Name = "All Resources"
                ' Id 0 means no resource filter; btnPrintSchedule_Click skips its resource filter
                ' when the combo value is 0.
                Resources.Insert(0, resource)

                With cboResource
                    .BindingContext = New BindingContext
                    .DataSource = Resources
                    .ValueMember = "AppointmentResourceId"
                    .DisplayMember = "Name"
                    .SelectedIndex = 0
                End With

            Catch ex As Exception
                Throw ex
            Finally
                AddHandler Me.cboResource.SelectedIndexChanged, AddressOf cboResource_SelectedIndexChanged
                PropertyTranslator = Nothing
                Filters = Nothing
                lrd = Nothing
                Resources = Nothing
            End Try
        End Sub
        ''' <summary>
        ''' Builds the single table style for dgAppointments. Load runs it before the first
        ''' DisplaySchedules call, so the style is in place when the list is first bound.
        ''' </summary>
        Sub LoadGridLayout()

            Dim GridTableStyle As New DataGridTableStyle

            Try

                GridTableStyle.RowHeadersVisible = False
                GridTableStyle.MappingName = TableMappingName

                ' Add columns to the grid.(anything not here will not show in the grid.)
                GuiUtils.AddColumnToTableStyle( _
                            GridTableStyle, _
                            FormattedTimeColumnName, _
                            TimeColumnHeading, _
                            TimeColumnWidth, _
                            "", _
                            HorizontalAlignment.Left, _
                            False)

                GuiUtils.AddColumnToTableStyle( _
                            GridTableStyle, _
                            StateWicIdColumnName, _
                            StateWicIdColumnHeading, _
                            StateWicIdColumnWidth, _
                            "", _
                            HorizontalAlignment.Left, _
                            False)

                GuiUtils.AddColumnToTableStyle( _
                             GridTableStyle, _
                             HouseholdIdColumnName, _
                             HouseholdIdColumnHeading, _
                             HouseholdIdColumnWidth, _
                             "", _
                             HorizontalAlignment.Left, _
                             False)

                GuiUtils.AddColumnToTableStyle( _
                             GridTableStyle, _
                             MemberColumnName, _
                             MemberColumnHeading, _
                             MemberColumnWidth, _
                             "", _
                             HorizontalAlignment.Left, _
                             False)

                GuiUtils.AddColumnToTableStyle( _
                             GridTableStyle, _
                             TelephoneColumnName, _
                             TelephoneColumnHeading, _
                             TelephoneColumnWidth, _
                             "###-###-####", _
                             HorizontalAlignment.Left, _
                             False)

                GuiUtils.AddColumnToTableStyle( _
                             GridTableStyle, _
                             CommentColumnName, _
                             CommentColumnHeading, _
                             CommentColumnWidth, _
                             "", _
                             HorizontalAlignment.Left, _
                             False)

                GuiUtils.AddColumnToTableStyle( _
                                            GridTableStyle, _
                                            AuthRepColumnName, _
                                            AuthRepColumnHeading, _
                                            AuthRepColumnWidth, _
                                            "", _
                                            HorizontalAlignment.Left, _
                                            False)
                GuiUtils.AddColumnToTableStyle( _
                                            GridTableStyle, _
                                            ApptTypeColumnName, _
                                            ApptTypeColumnHeading, _
                                            ApptTypeColumnWidth, _
                                            "", _
                                            HorizontalAlignment.Left, _
                                            False)
                GuiUtils.AddColumnToTableStyle( _
                                            GridTableStyle, _
                                            DurationColumnName, _
                                            DurationColumnHeading, _
                                            DurationColumnWidth, _
                                            "", _
                                            HorizontalAlignment.Left, _
                                            False)

                GuiUtils.AddColumnToTableStyle( _
                                            GridTableStyle, _
                                            TopicColumnName, _
                                            TopicColumnHeading, _
                                            TopicColumnWidth, _
                                            "", _
                                            HorizontalAlignment.Left, _
                                            False)

                GuiUtils.AddColumnToTableStyle( _
                                             GridTableStyle, _
                                             LanguageColumnName, _
                                             LanguageColumnHeading, _
                                             LanguageColumnWidth, _
                                             "", _
                                             HorizontalAlignment.Left, _
                                             False)


                ' Both flag columns repaint after changes because the confirm and kept handlers
                ' call dgAppointments.Refresh once they have updated the items.
                GuiUtils.AddCheckboxColumnToTableStyle(GridTableStyle, _
                                          ConfirmedColumnName, _
                                          ConfirmedColumnHeading, _
                                          ConfirmedColumnWidth, _
                                          True)

                GuiUtils.AddCheckboxColumnToTableStyle(GridTableStyle, _
                                                     KeptColumnName, _
                                                     KeptColumnHeading, _
                                                     KeptColumnWidth, _
                                                     True)

                ' Read from the local business rules at load time, so the extra columns reflect
                ' the rule as it stood when the form opened.
                If LocalCache.BusinessRules.IsAppointmentConfirmedDialogEnabled Then
                    GuiUtils.AddColumnToTableStyle( _
                            GridTableStyle, _
                            ConfirmedDateColumnName, _
                            ConfirmedDateColumnHeading, _
                            ConfirmedDateColumnWidth, _
                            "", _
                            HorizontalAlignment.Left, _
                            False)

                    GuiUtils.AddColumnToTableStyle( _
                           GridTableStyle, _
                           ConfirmedCommentColumnName, _
                           ConfirmedCommentColumnHeading, _
                           ConfirmedCommentColumnWidth, _
                           "", _
                           HorizontalAlignment.Left, _
                           False)
                End If

                dgAppointments.TableStyles.Add(GridTableStyle)
                ' Header clicks are also caught in dgAppointments_Mouseclick, which sorts the list
                ' through GuiUtils and records the column so the sort survives reloads. With
                ' AllowNavigation off, the grid shows no child-relation links.
                dgAppointments.AllowSorting = True
                dgAppointments.AllowNavigation = False

                GridTableStyle = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End Sub

        ''' <summary>
        ''' Loads the schedules for SelectedDate and the chosen clinic and resource from the
        ''' calendar service, formats each item, binds the list, restores the last sort and row, and
        ''' enables or disables all action buttons and menu items to match whether rows exist. When
        ''' mDoNotPingDataBase is set, it only updates the month and year labels and clears the
        ''' flag, so the next call queries again.
        ''' </summary>
        Private Sub DisplaySchedules(ByVal SelectedDate As Date)

            Try
                lblMonth.Text = Format(SelectedDate, "MMMM")
                lblYear.Text = SelectedDate.Year.ToString

                If mDoNotPingDataBase = False Then ' don't ping database if we're going back in time

                    lblGridHeader.Text = Format(SelectedDate, "MMMM dd, yyyy")

                    ' If either combo has no value the query is skipped, and the previously loaded
                    ' mScheduleListItems is processed and shown again.
                    If Not cboClinic.SelectedValue Is Nothing AndAlso _
                       Not cboResource.SelectedValue Is Nothing Then
                        mScheduleListItems = ServiceAgents.Instance.CalendarServicesAgent.GetSchedules(mAgencyId, _
                                                                          CStr(cboClinic.SelectedValue), _
                                                                          SelectedDate, _
                                                                          "", _
                                                                          CInt(cboResource.SelectedValue))
                    End If

                    ' An empty day unbinds the grid and disables every button and menu item that
                    ' acts on a row.
                    If mScheduleListItems Is Nothing Or mScheduleListItems.Count = 0 Then
                        dgAppointments.DataSource = Nothing

                        btnPrintSchedule.Enabled = False
                        btnPrintNotice.Enabled = False
                        btnReschedule.Enabled = False
                        btnConfirm.Enabled = False
                        btnMarkKept.Enabled = False
                        btnDelete.Enabled = False

                        mnuConfirm.Enabled = False
                        mnuDeleteAppt.Enabled = False
                        mnuMarkedAsKept.Enabled = False
                        mnuPrintApptNotice.Enabled = False
                        mnuPrintSchedule.Enabled = False
                        mnuRescheduleAppt.Enabled = False

                        ' With no rows, DisplayHouseholdInfo clears the member labels.
                        DisplayHouseholdInfo()

                    Else

                        Dim Item As ScheduleListItem
                        For Each Item In mScheduleListItems

                            ' Put leading zeroes back.
                            Item.FormattedTime = WIC.Common.Utilities.ConvertStringToTime(Item.Time).PadLeft(8, "0")

                            'Merge name fields
                            Item.MemberName = WIC.Common.Utilities.FormatPersonName(Item.FirstName, Item.MiddleInitial, Item.LastName)
                            ' The authorized representative's name is merged from first, middle
                            ' and last name the same way as MemberName, and the grid shows it
                            ' through the AuthRepName column.
                            Item.AuthRepName = WIC.Common.Utilities.FormatPersonName(Item.AuthRepFirstName, Item.AuthRepMiddleName, Item.AuthRepLastName)

                            'Format Telephone Number
                            If Item.Telephone IsNot Nothing Then
                                ' Blank and Nothing telephone values are left as they are.
                                ' Otherwise Val turns the text into a number, which is then
                                ' reformatted; for example, 1234567890 becomes 123-456-7890.
                                If Item.Telephone.Trim <> "" Then
                                    Item.Telephone = Val(Item.Telephone).ToString("###-###-####")
                                End If
                            End If

                        Next

                        ' Binding comes after the formatting loop, so the grid's first paint
                        ' already shows the formatted values.
                        dgAppointments.DataSource = mScheduleListItems

                        ' A header-click sort is reapplied by calling Sort on the bound list with
                        ' the saved column and direction. Otherwise SortDataGrid runs with OnLoad
                        ' True on the raw Time column.
                        If mLastSortedColumn <> "" Then
                            dgAppointments.DataSource.Sort(mLastSortedColumn, mLastSortDirection)
                        Else
                            SortDataGrid(True, TimeColumnName)
                        End If
                        dgAppointments.Refresh()
                        ' Keeps the reselected row in range; for example, with 3 rows and
                        ' mSelectedRow 5 it becomes 2, so Select and Item below get a valid index.
                        If mSelectedRow >= mScheduleListItems.Count Then
                            mSelectedRow = mScheduleListItems.Count - 1
                        End If
                        dgAppointments.Select(CInt(mSelectedRow))

                        ' mScheduleListItem is taken from the same index the grid just selected,
                        ' so single-row actions start on the highlighted row.
                        mScheduleListItem = mScheduleListItems.Item(CInt(mSelectedRow))

                        btnConfirm.Enabled = True
                        btnPrintSchedule.Enabled = True
                        btnPrintNotice.Enabled = True
                        btnReschedule.Enabled = True
                        btnMarkKept.Enabled = True
                        btnDelete.Enabled = True

                        ' The Confirm menu item follows the Confirm button;
                        ' dgAppointments_SelectionChanged copies the button's state again on every
                        ' selection change.
                        mnuConfirm.Enabled = btnConfirm.Enabled
                        mnuDeleteAppt.Enabled = True
                        mnuMarkedAsKept.Enabled = True
                        mnuPrintApptNotice.Enabled = True
                        mnuPrintSchedule.Enabled = True
                        mnuRescheduleAppt.Enabled = True

                        DisplayHouseholdInfo()

                    End If
                Else
                    ' Skipped reload: the flag is cleared here, so only the one call made during a
                    ' month scroll is suppressed.
                    mDoNotPingDataBase = False
                End If

            Catch ex As Exception
                Throw ex
            End Try
        End Sub

        ''' <summary>
        ''' Makes SelectedDate the active day of uciUltraCalendarInfo and updates the month and year
        ''' labels. It loads no schedules itself; that happens in the AfterActiveDayChanged handler
        ''' or in the caller's own DisplaySchedules call.
        ''' </summary>
        Private Sub ShowMasterCalendar(ByVal SelectedDate As Date)
            Dim DateInfo As Infragistics.Win.UltraWinSchedule.Day

            Try

                DateInfo = uciUltraCalendarInfo.GetDay(SelectedDate, True)

                ' Set current month to today's month
                uciUltraCalendarInfo.AllowAllDayEvents = True
                uciUltraCalendarInfo.ActiveDay.Reset()
                uciUltraCalendarInfo.ActiveDay = DateInfo

                ' Adjust month and year title
                lblMonth.Text = Format(SelectedDate, "MMMM")
                lblYear.Text = SelectedDate.Year.ToString

            Catch ex As Exception
                Throw ex
            End Try

        End Sub

        ''' <summary>
        ''' Asks the grid about every row of mScheduleListItems, collects the selected indexes into
        ''' SelectedItems and leaves mSelectedRow on the last selected one. Returns True if any row
        ''' is selected; with none, mSelectedRow keeps its previous value.
        ''' </summary>
        Private Function IsGridItemSelected() As Boolean
            Dim Selected As Boolean = False
            SelectedItems = New ArrayList()

            For I As Integer = 0 To mScheduleListItems.Count - 1

                If dgAppointments.IsSelected(I) Then
                    mSelectedRow = I
                    SelectedItems.Add(I)
                    Selected = True
                End If
            Next
            Return Selected
        End Function

#End Region

#Region "Calendar controll handlers"


        ''' <summary>
        ''' Fills the member name, birth date, WIC status and high-risk labels from
        ''' mScheduleListItem, or clears them when the list is empty. Callers set mScheduleListItem
        ''' to the current row before calling this.
        ''' </summary>
        Private Sub DisplayHouseholdInfo()

            Try
                If mScheduleListItems Is Nothing Or mScheduleListItems.Count = 0 Then
                    'Clear fields
                    lblMemberNameVal.Text = String.Empty
                    lblBirthDateVal.Text = String.Empty
                    lblWICStatusVal.Text = String.Empty
                    lblHighRisk.Visible = False

                Else

                    lblMemberNameVal.Text = mScheduleListItem.MemberName

                    ' A birth date equal to Nothing, the default Date, leaves the label text as it
                    ' was.
                    If mScheduleListItem.DateOfBirth <> Nothing Then
                        lblBirthDateVal.Text = mScheduleListItem.DateOfBirth.ToShortDateString()
                    End If

                    lblWICStatusVal.Text = mScheduleListItem.WicStatus
                    lblHighRisk.Visible = mScheduleListItem.IsHighRisk
                End If

            Catch ex As Exception
                Throw ex
            End Try
        End Sub

#End Region

#Region " GetScheduleMasters "
        ''' <summary>
        ''' Returns the schedule masters the calendar service reports for the agency, clinic and
        ''' date range; any exception is thrown on to the caller.
        ''' </summary>
        Private Function GetScheduleMasters(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date) As ScheduleMasters

            Dim scheduleMasters As New ScheduleMasters
            Dim businessDays As New BusinessDays
            Dim businessHours As New BusinessHours
            Dim holidays As New Holidays
            Dim lrd As New LocalCache.LocalReferenceData
            Dim Filters As New Filters

            Try
                scheduleMasters = ServiceAgents.Instance.CalendarServicesAgent.GetScheduleMasters(agencyId, clinicId, startDate, endDate)

            Catch ex As Exception
                Throw ex
            Finally
                businessDays = Nothing
                businessHours = Nothing
                holidays = Nothing
            End Try
            Return scheduleMasters
        End Function

#End Region


        ''' <summary>
        ''' Rebuilds mSelectedListItems from the rows the grid marks as selected and returns True
        ''' only when more than one is selected. With GetMultiple False it stops at the second
        ''' selected row; for example, with rows 1, 4 and 6 selected it returns True holding rows 1
        ''' and 4. With True it collects all three. The confirm and kept handlers pass True because
        ''' they act on every row.
        ''' </summary>
        Private Function MultipleSelectionInGrid(Optional ByVal GetMultiple As Boolean = False) As Boolean
            Dim NumberRecordsSelected As Integer
            mSelectedListItems = New ScheduleListItems()
            Try
                For I As Integer = 0 To mScheduleListItems.Count - 1
                    If dgAppointments.IsSelected(I) Then
                        NumberRecordsSelected += 1
                        mSelectedListItems.Add(mScheduleListItems.Item(I))

                        '  If GetMultiple false and we already selected multiple the getout.
                        If NumberRecordsSelected > 1 And GetMultiple = False Then
                            Return True
                        End If
                    End If
                Next
                ' With exactly one selected row, mSelectedListItems holds that row and the result
                ' is False; callers then act on mScheduleListItem.
                If NumberRecordsSelected > 1 Then
                    Return True
                End If
                Return False
            Catch ex As Exception
                Throw ex
            End Try

        End Function

        ''' <summary>
        ''' Loads the current user's default settings and returns True at the first printer setting
        ''' of the requested type whose name is not [None]. If no setting matches, it returns False.
        ''' </summary>
        Private Function IsPrinterSet(ByVal printerType As PrinterType) As Boolean

            Dim am As New AuthenticationManager
            Dim PrinterSetting As PrinterSetting
            Dim sm As New SettingsManager
            Dim settings As UserSettings
            Dim printerSettings As PrinterSettings
            Dim selected As Boolean

            Try
                selected = False

                ' Check if there are any default settings for the current user.
                settings = sm.GetSettings(am.CurrentUser.UserId)

                printerSettings = settings.DefaultSettings.PrinterSettings

                For Each PrinterSetting In printerSettings

                    If PrinterSetting.PrinterType = printerType And PrinterSetting.PrinterName <> NoPrinterValue Then
                        selected = True
                        Exit For
                    End If
                Next
                Return selected
            Catch ex As Exception
                Throw ex
            Finally
                settings = Nothing
                am = Nothing
                sm = Nothing
                am = Nothing
            End Try

        End Function

        ''' <summary>
        ''' Returns True when any resource schedule in AppointmentMasters has an AvailabilityDate
        ''' equal to CheckDate. A Nothing list, or a CheckDate equal to Nothing (the default Date),
        ''' returns False without scanning. ColorCodeCalendar uses this to pick yellow or white for
        ''' a business day.
        ''' </summary>
        Private Function IsResourceAssigned(ByRef AppointmentMasters As AppointmentMasters, _
                                            ByVal CheckDate As Date) As Boolean

            Dim Rs As ResourceSchedule
            Dim IsAssigned As Boolean = False


            If AppointmentMasters Is Nothing Or CheckDate = Nothing Then
                Return (IsAssigned)
            End If

            With AppointmentMasters
                For Each Rs In .ResourceSchedules
                    If Rs.AvailabilityDate = CheckDate Then
                        Return (True)
                    End If
                Next
            End With

            Return IsAssigned

        End Function

        ''' <summary>
        ''' Colours the calendar for mAgencyId and mClinicId: fully booked business days turquoise,
        ''' other business days yellow when a resource schedule exists that day and white otherwise,
        ''' and holidays red. Three service calls cover the same range, from 60 days before today to
        ''' one year after the end of this month, which matches the MinDate and MaxDate that Load
        ''' gives the calendar. Only days inside a window around the first displayed month are
        ''' coloured.
        ''' </summary>
        Private Sub ColorCodeCalendar()

            Dim aBusinessDay As BusinessDay
            Dim aHoliday As Holiday
            Dim LowColorCodeDate As Date
            Dim HighColorCodeDate As Date
            Dim FirstOfCurrentMonth As Date
            Dim ScheduleMasters As ScheduleMasters
            Dim CurMonth As Integer
            Dim CurYear As Integer
            Dim AvailabilityDate As Date
            Dim appointmentMasters As AppointmentMasters
            Dim IsFullyBooked As Hashtable
            Dim dsFullyBooked As DataSet
            Dim dtr As DataRow

            Try
                ' FirstOfCurrentMonth actually holds the last day of the current month. It is
                ' built from the year, month and days in month, so a 30-day month gives its
                ' 30th.
                FirstOfCurrentMonth = New Date(Today.Year, Today.Month, _
                                               DateTime.DaysInMonth(Today.Year, Today.Month))

                ' Start of the fetch range, 60 days back, the same bound Load uses for
                ' uciUltraCalendarInfo.MinDate.
                AvailabilityDate = DateAdd(DateInterval.Day, -60, Today.Date)
                ScheduleMasters = New ScheduleMasters
                ScheduleMasters = ServiceAgents.Instance.CalendarServicesAgent.GetScheduleMasters(mAgencyId, mClinicId, AvailabilityDate, DateAdd(DateInterval.Year, 1, FirstOfCurrentMonth))


                appointmentMasters = New AppointmentMasters
                appointmentMasters = ServiceAgents.Instance.CalendarServicesAgent.getAppointmentMasters(mAgencyId, mClinicId, 0, AvailabilityDate, DateAdd(DateInterval.Year, 1, FirstOfCurrentMonth))

                '
                '       Select all dates that are fully booked
                '
                IsFullyBooked = New Hashtable

                dsFullyBooked = ServiceAgents.Instance.CalendarServicesAgent.IsDatesFullyBooked(mAgencyId, mClinicId, AvailabilityDate, DateAdd(DateInterval.Year, 1, FirstOfCurrentMonth))

                ' Builds a set of fully booked dates keyed by the first column of the returned
                ' table. The Contains check skips repeated dates, since Hashtable.Add throws on a
                ' duplicate key. The lookups below match only when these keys equal the business
                ' dates.
                For Each dtr In dsFullyBooked.Tables(0).Rows
                    If Not IsFullyBooked.Contains(dtr.Item(0)) Then
                        IsFullyBooked.Add(dtr.Item(0), "Y")
                    End If
                Next

                CurMonth = umvScheduleMaster.FirstMonth.MonthNumber
                CurYear = umvScheduleMaster.FirstMonth.Year.YearNumber

                ' The colouring window runs from 15 days before the first of the first displayed
                ' month to 60 days after that point. For example, it covers the 15 days before
                ' that month and its first 45 days.
                LowColorCodeDate = New Date(CurYear, CurMonth, 1)
                LowColorCodeDate = LowColorCodeDate.AddDays(-15)

                HighColorCodeDate = LowColorCodeDate.AddDays(60)


                ' Set up the business days on this calendar
                With ScheduleMasters

                    ' Per-day appearances of the schedule view are reset before the colouring
                    ' passes below.
                    umvScheduleMaster.CalendarLook.DaysOfYearLook.Reset()
                    For Each aBusinessDay In .BusinessDays
                        If aBusinessDay.BusinessDate >= LowColorCodeDate And _
                            aBusinessDay.BusinessDate <= HighColorCodeDate Then

                            ' Fully booked takes precedence: a date found in the set is coloured
                            ' turquoise and is not checked for resource assignment.
                            If IsFullyBooked.Contains(aBusinessDay.BusinessDate) Then
                                If IsFullyBooked.Item(aBusinessDay.BusinessDate) = "Y" Then
                                    uclUltraCalendarLook.DaysOfYearLook(aBusinessDay.BusinessDate).Appearance.BackColor = _
                                    System.Drawing.Color.Turquoise
                                End If
                            Else
                                If Me.IsResourceAssigned(appointmentMasters, aBusinessDay.BusinessDate) Then
                                    uclUltraCalendarLook.DaysOfYearLook(aBusinessDay.BusinessDate).Appearance.BackColor = _
                                    System.Drawing.Color.Yellow
                                Else
                                    uclUltraCalendarLook.DaysOfYearLook(aBusinessDay.BusinessDate).Appearance.BackColor = _
                                                System.Drawing.Color.White
                                End If
                            End If
                        End If
                    Next

                    ' Enable holidays to be viewed.
                    For Each aHoliday In .Holidays

                        ' Holidays are coloured red in a separate pass after the business days,
                        ' through GetDayLook on the schedule view, and only within the same
                        ' window.
                        If aHoliday.HolidayDate >= LowColorCodeDate And _
                           aHoliday.HolidayDate <= HighColorCodeDate Then

                            umvScheduleMaster.CalendarLook.GetDayLook(aHoliday.HolidayDate, True).Appearance.BackColor = _
                                                            System.Drawing.Color.Red
                        End If
                    Next
                End With
                ScheduleMasters = Nothing
                appointmentMasters = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End Sub


        ' Mark the schedule appointment as kept.
        Private Sub MarkApptAsKept(ByVal Schedule As ScheduleListItem)
            ' An empty GroupTopic marks an individual appointment, which the service marks kept by
            ' its id. Otherwise the row is a class enrollment: the household's class schedules for
            ' that clinic and date are fetched, and the one whose EnrollmentId equals the row Id
            ' is saved as kept. If none matches, nothing is saved.
            Dim classScheduleListItems As ClassScheduleListItems

            Dim classScheduleListItem As ClassScheduleListItem

            Dim classEnrollment As ClassEnrollment

            ' If this is an individual appointment then do the following.
            If Schedule.GroupTopic.Equals(String.Empty) Then
                ServiceAgents.Instance.CalendarServicesAgent.MarkApptKept(Schedule.Id, False)

                ' Else mark group enrollments as kept.
            Else
                classScheduleListItems = New ClassScheduleListItems
                classScheduleListItems = ServiceAgents.Instance.CalendarServicesAgent.GetClassSchedules(mAgencyId, _
                                Schedule.ClinicId, _
                                Schedule.Householdid, _
                                Schedule.Date)

                ' Loop through class schedule list items until we find the one we're looking for.
                For Each classScheduleListItem In classScheduleListItems
                    ' If match then update.
                    If classScheduleListItem.EnrollmentId = Schedule.Id Then
                        ' The ClassEnrollment sent to SaveClassEnrollment carries only the
                        ' enrollment id and the kept flag.
                        classEnrollment = New ClassEnrollment
                        classEnrollment.EnrollmentId = classScheduleListItem.EnrollmentId
                        classEnrollment.IsEnrollmentKept = True
                        ServiceAgents.Instance.CalendarServicesAgent.SaveClassEnrollment(classEnrollment)
                        Exit For
                    End If
                Next
            End If
        End Sub

        ' Mark the schedule appointment as unkept.
        Private Sub MarkApptAsUnKept(ByVal Schedule As ScheduleListItem)
            ' Mirrors MarkApptAsKept: an individual appointment is reset through MarkApptAsUnKept
            ' by id, and a group enrollment is found the same way and saved with the kept flag
            ' cleared.
            Dim classScheduleListItems As ClassScheduleListItems

            Dim classScheduleListItem As ClassScheduleListItem

            Dim classEnrollment As ClassEnrollment

            ' If this is an individual appointment then do the following.
            If Schedule.GroupTopic.Equals(String.Empty) Then
                ServiceAgents.Instance.CalendarServicesAgent.MarkApptAsUnKept(Schedule.Id)

                ' Else mark group enrollments as unkept.
            Else
                classScheduleListItems = New ClassScheduleListItems
                classScheduleListItems = ServiceAgents.Instance.CalendarServicesAgent.GetClassSchedules(mAgencyId, _
                                Schedule.ClinicId, _
                                Schedule.Householdid, _
                                Schedule.Date)
                ' Loop through class schedule list items until we find the one we're looking for.
                For Each classScheduleListItem In classScheduleListItems
                    ' If match then update.
                    If classScheduleListItem.EnrollmentId = Schedule.Id Then
                        classEnrollment = New ClassEnrollment
                        classEnrollment.EnrollmentId = classScheduleListItem.EnrollmentId
                        classEnrollment.IsEnrollmentKept() = False
                        ServiceAgents.Instance.CalendarServicesAgent.SaveClassEnrollment(classEnrollment)
                        Exit For
                    End If
                Next
            End If
        End Sub

        ' Display the Confirm Information dialog.
        Private Sub ShowConfirmDialog(ByVal Schedule As ScheduleListItem)
            ' Fetches the full appointment record, type "1" for an individual appointment and "2"
            ' for a group class as in btnPrintNotice_Click, and opens the confirm dialog. The
            ' row's confirmed flag, date and comment change only when the dialog returns OK.
            ' Errors are reported here and not thrown on, so in a multi-row confirm a failure on
            ' one row does not stop the rest.
            Dim ConfirmInfo As New frmConfirmInfo

            Dim ApptListItem As New AppointmentListItems
            Dim EnrollmentIds As New ArrayList
            Try

                EnrollmentIds.Add(Schedule.Id)
                If Schedule.GroupTopic.Trim().Length <= 0 Then
                    ApptListItem = ServiceAgents.Instance.CalendarServicesAgent.GetSchedules(EnrollmentIds, "1")
                Else
                    ApptListItem = ServiceAgents.Instance.CalendarServicesAgent.GetSchedules(EnrollmentIds, "2")
                End If
                ' If no record comes back, the dialog still opens, without an AppointmentListItem.
                If ApptListItem IsNot Nothing AndAlso ApptListItem.Count > 0 Then
                    ConfirmInfo.AppointmentListItem = ApptListItem.Item(0)
                End If
                If Schedule.GroupTopic.Trim().Length > 0 Then
                    ConfirmInfo.IsGroupClass = True
                End If
                ConfirmInfo.MemberName = Schedule.MemberName
                If ConfirmInfo.ShowDialog() = DialogResult.OK Then
                    Schedule.IsConfirmed = ConfirmInfo.IsScheduleConfirmed
                    Schedule.ConfirmedDate = ConfirmInfo.ScheduleConfirmedDate
                    Schedule.ConfirmedComment = ConfirmInfo.ScheduleConfirmedComment
                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                ' A form shown with ShowDialog is not disposed when it closes, so Dispose is
                ' called here, even after an error.
                ConfirmInfo.Dispose()
            End Try

        End Sub

        ' Sort grid based upon the column clicked.
        Private Sub SortDataGrid(ByVal OnLoad As Boolean, ByVal Col As String)
            ' OnLoad clears mSortColumn so the helper does not see the column as already sorted.
            ' Otherwise a request for the formatted time column is redirected to the raw Time
            ' column.
            Try
                If OnLoad Then
                    mSortColumn = String.Empty

                ElseIf Col.Equals(FormattedTimeColumnName) Then
                    Col = TimeColumnName
                End If

                GuiUtils.SortDataGrid(dgAppointments, Col, mSortColumn, mSortDirection)
            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try
        End Sub
        ''' <summary>
        ''' Sets the active day to SelectedDate and, when Selected is True, replaces any selected
        ''' range with that single date.
        ''' </summary>
        Private Shared Sub ActivateDay(ByVal CalendarInfo As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo, ByVal SelectedDate As DateTime, ByVal Selected As Boolean)
            CalendarInfo.ActiveDay = CalendarInfo.GetDay(SelectedDate, True)
            If Selected Then
                CalendarInfo.SelectedDateRanges.Clear()
                CalendarInfo.SelectedDateRanges.Add(SelectedDate)
            End If
        End Sub

#Region "  Event Handlers-Toolbars "

        Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click, btnClose.Click
            Me.Close()
        End Sub

        ''' <summary>
        ''' Deletes the current row's appointment or class enrollment. It first checks write
        ''' permission, then that only one row is selected, then asks a Yes/No question. Afterwards
        ''' it removes the row locally, recolours the calendar and reloads the active day.
        ''' </summary>
        Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteAppt.Click, btnDelete.Click
            Dim scheduleType As ScheduleTypeEnum

            Me.Cursor = Cursors.WaitCursor
            Try

                ClearHalo()
                ' Emptied so that only this attempt's errors are thrown.
                mBrokenRules.Clear()
                mResourceManager = New ResourceManager
                ' Check access permissions for delete before processing
                If ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.WriteAccess, _
                                    Security.FeatureTypeEnum.Appointments) Then

                    ' Ensure only one item is selected before performing Delete
                    If MultipleSelectionInGrid() Then
                        ' Selecting more than one row is refused by throwing
                        ' FormVerificationException; the Catch reports it and the Finally still
                        ' resets the cursor.
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10270D), "", "Schedules")
                        Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)

                    End If

                    ' A non-empty GroupTopic marks a group class enrollment; this choice sets both
                    ' the confirmation text and the ScheduleTypeEnum sent to DeleteAppointment.
                    If mScheduleListItem.GroupTopic <> "" Then

                        ' Style 32 + 4 + 256 gives a question icon, Yes and No buttons and No as
                        ' the default button. The placeholders in the resource text are replaced
                        ' with the row's date and formatted time.
                        If MsgBox(mResourceManager.GetString(10272D).Replace("{class date}", CStr(mScheduleListItem.Date)).Replace("{class time}", mScheduleListItem.FormattedTime), _
                                  32 + 4 + 256, Me.Text) = MsgBoxResult.Yes Then
                            scheduleType = ScheduleTypeEnum.stGroupClass
                        Else
                            ' Exit Sub leaves through the Finally block, so the cursor is still
                            ' reset.
                            Exit Sub
                        End If
                    Else
                        If MsgBox(mResourceManager.GetString(10271D).Replace("{appointment date}", CStr(mScheduleListItem.Date)).Replace("{appointment time}", mScheduleListItem.FormattedTime), _
                                  32 + 4 + 256, Me.Text) = MsgBoxResult.Yes Then
                            scheduleType = ScheduleTypeEnum.stAppointment
                        Else
                            Exit Sub
                        End If
                    End If

                    ServiceAgents.Instance.CalendarServicesAgent.DeleteAppointment(scheduleType, mScheduleListItem.Id)
                    ' The row is removed at the current cell's row number. DisplaySchedules then
                    ' re-queries the day, so this local removal only lasts until that reload.
                    mScheduleListItems.RemoveAt(dgAppointments.CurrentCell.RowNumber)

                    ' Recolouring runs before the reload, since the deletion may change which days
                    ' the service reports as fully booked.
                    ColorCodeCalendar()
                    DisplaySchedules(umvScheduleMaster.CalendarInfo.ActiveDay.Date)
                Else
                    MsgBox(mResourceManager.GetString(5070D), MsgBoxStyle.Exclamation, Me.Text)
                End If

            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                ' Reset the mouse cursor
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Initialises the form in dependency order. The clinic id is set before LoadClinics so the
        ''' combo can preselect it; then come the calendar range and scrollbar, the colouring, and
        ''' the grid style, all before the first DisplaySchedules binds data.
        ''' </summary>
        Private Sub frmViewAppointments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Me.Cursor = Cursors.WaitCursor
            mDoNotPingDataBase = False
            ' The help file path is resolved relative to the application's base directory.
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
            Try
                Dim FirstOfCurrentMonth As Date

                mResourceManager = New ResourceManager
                Me.Icon = mResourceManager.GetIcon(4108D)

                Me.Text = Title
                mClinicId = ApplicationManager.CurrentStaffMember.Location.ClinicId

                LoadClinics()
                LoadResources()
                cboResource.Text = "Clinic Staff"
                ' Last day of the current month; one year after it becomes the calendar's MaxDate,
                ' which is the same end date ColorCodeCalendar fetches to.
                FirstOfCurrentMonth = New Date(Today.Year, Today.Month, _
                                               DateTime.DaysInMonth(Today.Year, Today.Month))

                ' Set schedule date range
                uciUltraCalendarInfo.MinDate = DateAdd(DateInterval.Day, -60, Today.Date)
                uciUltraCalendarInfo.MaxDate = DateAdd(DateInterval.Year, 1, FirstOfCurrentMonth)

                ' Scrollbar values count months from MinDate, with one spare month at each end.
                ' For example, if MinDate falls two months before the current month, DateDiff to
                ' MaxDate is 2 + 12 = 14, so Maximum is 16 and the starting Value is 2 + 1 = 3.
                ' hsbMonth_Scroll maps 3 back to MinDate plus 2 months, the current month.
                hsbMonth.Maximum = DateDiff(DateInterval.Month, uciUltraCalendarInfo.MinDate, uciUltraCalendarInfo.MaxDate) + 2 ' extra month before and after
                hsbMonth.Value = CInt(DateDiff(DateInterval.Month, Me.umvScheduleMaster.CalendarInfo.MinDate, Today) + 1)
                ' With LargeChange 1 a page click moves one month, and Maximum itself stays
                ' reachable, since the highest value a user can scroll to is Maximum - LargeChange
                ' + 1.
                hsbMonth.LargeChange = 1

                ' Row 0 is selected on the first load.
                mSelectedRow = 0
                ColorCodeCalendar()
                ShowMasterCalendar(Today.Date)

                LoadGridLayout()
                DisplaySchedules(Me.umvScheduleMaster.CalendarInfo.ActiveDay.Date)
                ' btnSystemDate shows today and btnSelectedDate shows the active day; their click
                ' handlers parse these texts back into dates.
                btnSystemDate.Text = Today.Date
                btnSelectedDate.Text = Me.umvScheduleMaster.CalendarInfo.ActiveDay.Date.ToShortDateString
                ActivateDay(uciUltraCalendarInfo, Me.umvScheduleMaster.CalendarInfo.ActiveDay.Date, True)

            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Opens frmAppointmentsToSchedule in reschedule mode for the current row. Before that it
        ''' checks write permission, that only one row is selected, that the row has a State WIC ID
        ''' and that it belongs to the home agency; each failed check throws with its own message.
        ''' The day reloads only if the dialog reports a new appointment for the member, and the
        ''' calendar is recoloured either way.
        ''' </summary>
        Private Sub btnReschedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRescheduleAppt.Click, btnReschedule.Click

            Me.Cursor = Cursors.WaitCursor
            Try
                ClearHalo()
                mBrokenRules.Clear()
                mResourceManager = New ResourceManager

                ' If user has Create or Delete permissions then proceed
                If ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.WriteAccess, _
                                    Security.FeatureTypeEnum.Appointments) Then


                    ' Ensure only one item is selected before rescheduling
                    If MultipleSelectionInGrid() Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10270D), "", "Schedules")
                        Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
                    End If

                    ' Check if the selected household member has a WIC only.
                    If mScheduleListItem.StateWicId.Equals(String.Empty) Then
                        ' A row without a State WIC ID is refused.
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10001D), "", "Schedules")
                        Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
                    End If

                    'Check that the appointment leading to this household was made by the family's home agency
                    If Not mScheduleListItem.AgencyId.Equals(AgencyId) Then
                        ' The row's AgencyId is compared with the form's AgencyId property, which
                        ' returns mAgencyId.
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10601D), "", "Schedules")
                        Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
                    End If

                    ' If not "Group Topic" then schedule as individual appointment.
                    If mScheduleListItem.GroupTopic = "" Then

                        Dim frmAppointmentsToSchedule As New frmAppointmentsToSchedule
                        Dim ApptInfo As New AppointmentInfo
                        Dim Schedules As New ScheduleListItems
                        ' The individual appointment is passed twice: as a one-item list inside
                        ' AppointmentInfo, and as the record fetched by Id.
                        Schedules.Add(mScheduleListItem)

                        ApptInfo.ScheduleListItems = Schedules

                        With frmAppointmentsToSchedule
                            .Mode = FormModeEnum.fmReschedule
                            .RescheduleAppointmentType = frmAppointmentsToSchedule.RescheduleTypeEnum.Appointment
                            .HouseHoldId = mScheduleListItem.Householdid
                            .StateWicId = mScheduleListItem.StateWicId
                            .OriginalAppointment = ServiceAgents.Instance.CalendarServicesAgent.GetAppointment(mScheduleListItem.Id)
                            .OriginalAppointmentInfo = ApptInfo
                            .ShowDialog()
                        End With
                        ApptInfo = Nothing
                        Schedules = Nothing

                        ' The reload depends on the dialog's flag, which is read before Dispose
                        ' releases the form.
                        If frmAppointmentsToSchedule.GivenMemberHadAppoinmentScheduled = True Then
                            DisplaySchedules(umvScheduleMaster.CalendarInfo.ActiveDay.Date)
                        End If
                        frmAppointmentsToSchedule.Dispose()
                    Else
                        Dim frmAppointmentsToSchedule As New frmAppointmentsToSchedule
                        Dim ClassScheduleListItems As New ClassScheduleListItems

                        ClassScheduleListItems = ServiceAgents.Instance.CalendarServicesAgent.GetClassSchedules(mAgencyId, _
                                        mScheduleListItem.ClinicId, _
                                        mScheduleListItem.Householdid, _
                                        mScheduleListItem.Date)

                        'Set Edit Mode
                        With frmAppointmentsToSchedule
                            .Mode = FormModeEnum.fmReschedule
                            .RescheduleAppointmentType = frmAppointmentsToSchedule.RescheduleTypeEnum.GroupClass
                            .HouseHoldId = mScheduleListItem.Householdid
                            .StateWicId = mScheduleListItem.StateWicId

                            Dim CSLI As ClassScheduleListItem

                            ' Picks the household's class schedule entry whose EnrollmentId
                            ' matches the row Id; if none matches, OriginalClassScheduleListItem
                            ' is not set before the dialog opens.
                            For Each CSLI In ClassScheduleListItems
                                If CSLI.EnrollmentId = mScheduleListItem.Id Then

                                    .OriginalClassScheduleListItem = CSLI
                                    Exit For
                                End If
                            Next

                            .ShowDialog()
                        End With
                        ClassScheduleListItems = Nothing

                        If frmAppointmentsToSchedule.GivenMemberHadAppoinmentScheduled = True Then
                            DisplaySchedules(umvScheduleMaster.CalendarInfo.ActiveDay.Date)
                        End If
                        frmAppointmentsToSchedule.Dispose()

                    End If

                    ' Recolouring runs even when the dialog scheduled nothing.
                    ColorCodeCalendar()
                Else
                    MsgBox(mResourceManager.GetString(5069D), MsgBoxStyle.Exclamation, Me.Text)
                End If

            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                ' Reset the mouse cursor
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Handles sorting from the column headers. It maps the clicked column index to its mapping
        ''' name through the first table style and redirects FormattedTime to Time. It then sorts
        ''' through GuiUtils and saves the column and direction so DisplaySchedules can reapply them
        ''' after the next reload. A click that ends a column resize does not sort.
        ''' </summary>
        Private Sub dgAppointments_Mouseclick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgAppointments.MouseClick
            Me.Cursor = Cursors.WaitCursor
            Dim selectedItem As String = String.Empty

            Dim hti As DataGrid.HitTestInfo
            Dim myPoint As Point = New Point(e.X, e.Y)

            hti = CType(sender, DataGrid).HitTest(myPoint)
            Try
                If hti.Type = DataGrid.HitTestType.ColumnHeader Then
                    If Not IsGridResize Then

                        mLastSortedColumn = dgAppointments.TableStyles(dgAppointments.TableStyles(0).MappingName).GridColumnStyles(hti.Column).MappingName
                        If mLastSortedColumn.Equals(FormattedTimeColumnName) Then
                            mLastSortedColumn = TimeColumnName
                        End If
                        GuiUtils.SortDataGrid(dgAppointments, mLastSortedColumn, mSortColumn, mSortDirection)
                        ' The helper's direction is saved only if its current sort column is the
                        ' clicked one; otherwise direction 0 is saved.
                        If mLastSortedColumn = mSortColumn Then
                            mLastSortDirection = mSortDirection
                        Else
                            mLastSortDirection = CType(0, SortDirection)
                        End If
                    End If
                End If
                ' Cleared on every click, header or not, so the flag affects only the click that
                ' follows its MouseDown.
                IsGridResize = False

            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                myPoint = Nothing
                hti = Nothing
                Me.Cursor = Cursors.Default
            End Try

        End Sub

        ''' <summary>
        ''' Notes a press on a column border, so the click that completes the resize is not taken as
        ''' a sort request.
        ''' </summary>
        Private Sub dgAppointments_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgAppointments.MouseDown
            Dim ht As DataGrid.HitTestInfo
            ht = dgAppointments.HitTest(e.X, e.Y)
            If ht.Type = DataGrid.HitTestType.ColumnResize Then
                IsGridResize = True
            End If


        End Sub
        ''' <summary>
        ''' Jumps to today: moves the month scrollbar to today's month, makes today the active day,
        ''' reloads today's schedules and selects today on the calendar.
        ''' </summary>
        Private Sub btnSystemDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSystemDate.Click

            Me.Cursor = Cursors.WaitCursor
            Try

                hsbMonth.Value = CInt(DateDiff(DateInterval.Month, Me.umvScheduleMaster.CalendarInfo.MinDate, Today) + 1)

                ShowMasterCalendar(Today)
                ' Cleared before the explicit reload so this DisplaySchedules call queries the
                ' service.
                mDoNotPingDataBase = False
                DisplaySchedules(Today)
                ActivateDay(uciUltraCalendarInfo, Today.Date, True)
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                ' Reset the mouse cursor
                Me.Cursor = Cursors.Default
            End Try

        End Sub
        ''' <summary>
        ''' Returns to the day saved in btnSelectedDate.Text. CDate parses it with the current
        ''' culture, the same culture ToShortDateString used to write it.
        ''' </summary>
        Private Sub btnSelectedDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectedDate.Click

            Me.Cursor = Cursors.WaitCursor
            Try
                ShowMasterCalendar(CDate(btnSelectedDate.Text))
                mDoNotPingDataBase = False

                DisplaySchedules(CDate(btnSelectedDate.Text))
                ActivateDay(uciUltraCalendarInfo, CDate(btnSelectedDate.Text), True)
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                ' Reset the mouse cursor
                Me.Cursor = Cursors.Default
            End Try
        End Sub
        ''' <summary>
        ''' Drops the form's references to the resource manager and the schedule data when it
        ''' closes.
        ''' </summary>
        Private Sub frmViewAppointments_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
            mResourceManager = Nothing
            mScheduleListItem = Nothing
            mScheduleListItems = Nothing
        End Sub

        ''' <summary>
        ''' A clinic change reloads the resource combo, which resets it to All Resources with its
        ''' handler off. It then switches mClinicId, recolours the calendar for the new clinic and
        ''' reloads the active day from row 0, with the saved header sort discarded.
        ''' </summary>
        Private Sub cboClinic_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClinic.SelectedIndexChanged
            Me.Cursor = Cursors.WaitCursor
            Try
                LoadResources()
                ' mClinicId must change before ColorCodeCalendar, which passes it to all three of
                ' its service calls.
                mClinicId = CStr(cboClinic.SelectedValue)
                ColorCodeCalendar()
                mSelectedRow = 0
                mLastSortedColumn = ""
                DisplaySchedules(umvScheduleMaster.CalendarInfo.ActiveDay.Date)
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                ' Reset the mouse cursor
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' A new resource filter reloads the active day from row 0 with the default time sort.
        ''' </summary>
        Private Sub cboResource_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboResource.SelectedIndexChanged
            Me.Cursor = Cursors.WaitCursor
            Try
                mSelectedRow = 0
                mLastSortedColumn = ""
                DisplaySchedules(Me.umvScheduleMaster.CalendarInfo.ActiveDay.Date)
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                ' Reset the mouse cursor
                Me.Cursor = Cursors.Default

            End Try
        End Sub

        ''' <summary>
        ''' Prints an appointment notice for the current row. It refuses a multi-row selection,
        ''' fetches the full record by id and type and hands it to frmGenerateAppointmentNotice,
        ''' then generates the report only if that dialog returns OK.
        ''' </summary>
        Private Sub btnPrintNotice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintApptNotice.Click, btnPrintNotice.Click
            Me.Cursor = Cursors.WaitCursor
            Try
                ClearHalo()
                mBrokenRules.Clear()
                mResourceManager = New ResourceManager

                ' Ensure only one item is selected before performing Print Notice
                If MultipleSelectionInGrid() Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10270D), "", "Appts")
                    Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
                End If

                Dim AppointmentIds As New ArrayList

                AppointmentIds.Add(mScheduleListItem.Id)

                Dim Type As String
                If mScheduleListItem.GroupTopic.Trim().Length > 0 Then
                    Type = "2" ' group class appointment
                Else
                    Type = "1" ' non class appointment
                End If

                Dim frmGenerateAppointmentNotice As New frmGenerateAppointmentNotice

                With frmGenerateAppointmentNotice
                    .AppointmentListItems = ServiceAgents.Instance.CalendarServicesAgent.GetSchedules(AppointmentIds, Type)
                    .AppointmentNoticeReportType = AppointmentNoticeReportTypeEnum.anrNotice
                    .Mode = FormModeEnum.fmSchedule
                    ' The notice uses the row's own ClinicId, not the value chosen in cboClinic.
                    .AppointmentRescheduleToClinic = mScheduleListItem.ClinicId
                    .ShowDialog()
                End With

                ' Send to form to be reported
                If frmGenerateAppointmentNotice.DialogResult = DialogResult.OK Then
                    frmGenerateAppointmentNotice.GenerateNoticeReport()
                End If

                frmGenerateAppointmentNotice.Dispose()
                frmGenerateAppointmentNotice = Nothing
                AppointmentIds = Nothing

            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                ' Reset the mouse cursor
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Confirms the selected rows. Under the confirmed-dialog business rule each row goes
        ''' through ShowConfirmDialog. Otherwise an individual appointment is loaded, flagged and
        ''' saved; a group enrollment is done the same way through the class-enrollment calls.
        ''' Finally, the confirmation fields of the collected rows are copied onto the bound rows
        ''' with the same Id, and the grid is repainted.
        ''' </summary>
        Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfirm.Click, btnConfirm.Click
            Dim IsConfirmedDialogEnabled As Boolean = BusinessRules.IsAppointmentConfirmedDialogEnabled
            Me.Cursor = Cursors.WaitCursor
            Try
                Dim ApptListItem As Appointment
                Dim classEnrollment As ClassEnrollment


                '------------------------------------------------------------------
                ' Determine if scheduled item was an appointment/group education.
                '------------------------------------------------------------------
                IsGridItemSelected()        'Fill selected item array

                ' True collects every selected row; with one or no row selected, the branch below
                ' acts on mScheduleListItem instead.
                If MultipleSelectionInGrid(True) Then

                    ' Update grid cell to show confirmed appointment
                    For Each item As ScheduleListItem In mSelectedListItems
                        If IsConfirmedDialogEnabled Then
                            ShowConfirmDialog(item)
                        Else
                            If item.GroupTopic.Trim().Length <= 0 Then
                                ' This is an appointment.

                                ApptListItem = ServiceAgents.Instance.CalendarServicesAgent.GetAppointment(item.Id)
                                ApptListItem.IsConfirmed = True
                                ServiceAgents.Instance.CalendarServicesAgent.SaveAppointment(ApptListItem)
                                item.IsConfirmed = True

                            Else

                                ' Grid item was a group education class.
                                classEnrollment = ServiceAgents.Instance.CalendarServicesAgent.GetClassEnrollment(item.Id)
                                classEnrollment.IsConfirmed = True

                                item.IsConfirmed = True
                                ServiceAgents.Instance.CalendarServicesAgent.SaveClassEnrollment(classEnrollment)
                            End If
                        End If
                    Next

                Else

                    If IsConfirmedDialogEnabled Then
                        ShowConfirmDialog(mScheduleListItem)
                    Else
                        If mScheduleListItem.GroupTopic.Trim().Length <= 0 Then
                            ' This is an appointment.

                            ApptListItem = ServiceAgents.Instance.CalendarServicesAgent.GetAppointment(mScheduleListItem.Id)
                            ApptListItem.IsConfirmed = True
                            ServiceAgents.Instance.CalendarServicesAgent.SaveAppointment(ApptListItem)
                            mScheduleListItem.IsConfirmed = True
                        Else

                            ' Grid item was a group education class.
                            classEnrollment = ServiceAgents.Instance.CalendarServicesAgent.GetClassEnrollment(mScheduleListItem.Id)
                            classEnrollment.IsConfirmed = True

                            mScheduleListItem.IsConfirmed = True
                            ServiceAgents.Instance.CalendarServicesAgent.SaveClassEnrollment(classEnrollment)
                        End If
                    End If

                End If

                Dim newSchedule As New ScheduleListItem

                ' For each collected row, every bound row with the same Id gets its confirmed
                ' flag, date and comment, so the grid shows what the dialog or the save set.
                For Each item As ScheduleListItem In mSelectedListItems

                    For Each newSchedule In mScheduleListItems
                        If item.Id = newSchedule.Id Then
                            newSchedule.IsConfirmed = item.IsConfirmed
                            ' Taking the date part drops the time of day from the confirmed date.
                            newSchedule.ConfirmedDate = item.ConfirmedDate.Date
                            newSchedule.ConfirmedComment = item.ConfirmedComment
                        End If

                    Next
                Next

                dgAppointments.Refresh()

            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                ' Reset the mouse cursor
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Toggles the kept state of the selected rows: a kept row is marked unkept and an unkept
        ''' row kept. The service is updated first, then the row flag, so the check box repaints. A
        ''' row with an empty State WIC ID is left unchanged, and a message is shown once for each
        ''' such row.
        ''' </summary>
        Private Sub btnMarkKept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMarkKept.Click, mnuMarkedAsKept.Click
            Me.Cursor = Cursors.WaitCursor
            Try
                IsGridItemSelected()
                ' With one or no row selected, the branch below toggles mScheduleListItem.
                If MultipleSelectionInGrid(True) Then


                    For Each SchedItm As ScheduleListItem In mSelectedListItems
                        If SchedItm.StateWicId.Trim.Length = 0 Then
                            MessageBox.Show("A Group Education Class selected had no Enrollees.", "View Appointments for Date - Update Kept")
                        ElseIf SchedItm.IsScheduleKept Then
                            Me.MarkApptAsUnKept(SchedItm)
                            SchedItm.IsScheduleKept = False
                        Else
                            Me.MarkApptAsKept(SchedItm)
                            SchedItm.IsScheduleKept = True

                        End If
                    Next
                Else
                    If mScheduleListItem.StateWicId.Trim.Length = 0 Then

                        MessageBox.Show("A Group Education Class selected had no Enrollees.", "View Appointments for Date - Update Kept")
                    ElseIf mScheduleListItem.IsScheduleKept Then
                        Me.MarkApptAsUnKept(mScheduleListItem)
                        mScheduleListItem.IsScheduleKept = False

                    Else
                        Me.MarkApptAsKept(mScheduleListItem)
                        mScheduleListItem.IsScheduleKept = True

                    End If

                End If


                dgAppointments.Refresh()
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                ' Reset the mouse cursor
                Me.Cursor = Cursors.Default
            End Try

        End Sub

        ''' <summary>
        ''' Prints the active day's client appointment listing. It queries schedule items for the
        ''' staff member's agency, the chosen clinic and the active day, and sorts them by time. It
        ''' then narrows them to the chosen resource and to rows with a household, and sends them
        ''' with five report parameters to the workstation's report printer. If nothing is left
        ''' after filtering, a message is shown instead.
        ''' </summary>
        Private Sub btnPrintSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSchedule.Click, btnPrintSchedule.Click
            Me.Cursor = Cursors.WaitCursor

            Dim ReportEngine As New ReportEngine
            Dim ps As New PrintSettings
            Dim ReportParameters() As WIC.Reporting.ReportParameter

            Dim scheduleItems As ScheduleListItems

            Dim reportParameter As New WIC.Reporting.ReportParameter

            Dim authenticationManager As New AuthenticationManager

            Dim userProfile As New Security.UserProfile
            Dim Name As New StringBuilder

            Dim wicClinic As String
            Dim chequePrinterName As String
            Dim filters As DRALENIA.BPDS.DataAccess.Filters
            Try
                ClearHalo()
                mBrokenRules.Clear()

                ' Ensure only one item is selected before performing Print on the grid
                If MultipleSelectionInGrid() Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10270D), "", "Schedules")
                    Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
                End If
                '
                '    First set report parameters
                '
                userProfile = ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(authenticationManager.CurrentUser.UserId)

                Name.Append(userProfile.LastName)
                Name.Append(" ")
                Name.Append(userProfile.FirstName)

                ' wicClinic receives the agency id of the staff member's location; the clinic
                ' itself comes from cboClinic.
                wicClinic = ApplicationManager.CurrentStaffMember.Location.AgencyId

                ' The active day is passed as both start and end, so the query covers only that
                ' day.
                scheduleItems = ServiceAgents.Instance.CalendarServicesAgent.GetScheduleListItems(wicClinic, cboClinic.SelectedValue.ToString, umvScheduleMaster.CalendarInfo.ActiveDay.Date, umvScheduleMaster.CalendarInfo.ActiveDay.Date)
                scheduleItems.Sort("Time", SortDirection.Ascending)

                For Each SchItm As ScheduleListItem In scheduleItems
                    ' Time is converted in place after the sort, so the sort used the raw time
                    ' strings.
                    SchItm.Time = WIC.Common.Utilities.ConvertStringToTime(SchItm.Time.Trim())
                Next
                filters = New DRALENIA.BPDS.DataAccess.Filters
                ' Resource 0 is the All Resources entry, so no resource condition is added for it.
                If CInt(cboResource.SelectedValue) <> 0 Then
                    filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AppointmentResourceId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, CInt(cboResource.SelectedValue)), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    scheduleItems = scheduleItems.Search(filters)
                End If
                If Not scheduleItems Is Nothing And scheduleItems.Count > 0 Then
                    '   now remove all appointments that are not Client Appointments
                    filters.Add(New DRALENIA.BPDS.DataAccess.Filter(HouseholdIdColumnName, DRALENIA.BPDS.DataAccess.OperatorType.NotEqual, "0"), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    ' The household condition goes into the same Filters object, so when a
                    ' resource was chosen this Search applies both conditions. Either way, rows
                    ' whose Householdid is "0" are dropped.
                    scheduleItems = scheduleItems.Search(filters)
                End If

                ' When the chosen resource text contains "All", every row's resource name is
                ' blanked before printing.
                If cboResource.Text.IndexOf("All") >= 0 Then
                    If Not scheduleItems Is Nothing And scheduleItems.Count > 0 Then
                        For Each li As ScheduleListItem In scheduleItems
                            li.Resourcename = ""
                        Next
                    End If
                End If
                If Not scheduleItems Is Nothing And scheduleItems.Count > 0 Then
                    For Each li As ScheduleListItem In scheduleItems
                        ' The report shows FormattedMemberName in the MemberName field.
                        li.MemberName = li.FormattedMemberName
                    Next
                End If

                If Not scheduleItems Is Nothing And scheduleItems.Count > 0 Then

                    ' ReportParameterCount + 2 gives five slots, indexes 0 to 4, which are filled
                    ' below.
                    ReportParameters = Array.CreateInstance(reportParameter.GetType, ReportParameterCount + 2)
                    ReportParameters(0) = New WIC.Reporting.ReportParameter
                    ReportParameters(0).Name = "parReportName"
                    ReportParameters(0).Value = ("Appointment Listing for " & umvScheduleMaster.CalendarInfo.ActiveDay.Date.ToString("MM/dd/yyyy"))

                    ReportParameters(1) = New WIC.Reporting.ReportParameter
                    ReportParameters(1).Name = "parStaffMember"
                    ReportParameters(1).Value = Name.ToString

                    ReportParameters(2) = New WIC.Reporting.ReportParameter
                    ReportParameters(2).Name = "parDate"
                    ReportParameters(2).Value = umvScheduleMaster.CalendarInfo.ActiveDay.Date

                    ReportParameters(3) = New WIC.Reporting.ReportParameter
                    ReportParameters(3).Name = "parSystemName"
                    ReportParameters(3).Value = System.Environment.MachineName

                    ReportParameters(4) = New WIC.Reporting.ReportParameter
                    ReportParameters(4).Name = "parReportHeading"
                    ReportParameters(4).Value = BusinessRules.GetReportHeading()

                    ps.PaperOrientation = WIC.Reporting.PaperOrientation.Landscape

                    chequePrinterName = BusinessRules.ChequePrinterNameTray

                    ' The workstation's report printer is looked up; when none is set, an
                    ' ApplicationException is thrown and HandleException reports it.
                    If frmDefaultPrinters.GetReportPrinterName(PrinterType.Reports) Is Nothing Then
                        Throw New System.ApplicationException("No printer has been specified for this workstation.")
                    Else
                        ps.PrinterName = frmDefaultPrinters.GetReportPrinterName(PrinterType.Reports).PrinterName
                        ps.Tray = frmDefaultPrinters.GetReportTrayKind(PrinterType.Reports)
                    End If
                    Dim cert As ApptsForDateReportDefinition = New ApptsForDateReportDefinition(scheduleItems, ReportParameters)
                    ReportEngine.CreateReport(cert, ps)

                Else
                    ' Shown when no client appointments remain after filtering.
                    MsgBox(mResourceManager.GetString(10204D), MsgBoxStyle.Exclamation, Me.Text)

                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                ReportEngine = Nothing
                ps = Nothing
                reportParameter = Nothing
                scheduleItems = Nothing
                ' Reset the mouse cursor
                Me.Cursor = Cursors.Default
            End Try
        End Sub

#End Region


        ''' <summary>
        ''' Makes the row under the current cell the current item, copies the Confirm button's state
        ''' to its menu item and refreshes the member labels. The current cell's row number is used
        ''' directly as an index into mScheduleListItems.
        ''' </summary>
        Private Sub dgAppointments_SelectionChanged() Handles dgAppointments.SelectionChanged

            mScheduleListItem = mScheduleListItems.Item(dgAppointments.CurrentCell.RowNumber)

            mRowSelected = dgAppointments.CurrentCell.RowNumber

            mnuConfirm.Enabled = btnConfirm.Enabled
            DisplayHouseholdInfo()

        End Sub

        ''' <summary>
        ''' Runs whenever the calendar's active day changes, including changes made by
        ''' ShowMasterCalendar and hsbMonth_Scroll. It recolours the calendar, reloads the new day
        ''' from row 0 with the default sort, and saves the day in btnSelectedDate so the user can
        ''' return to it.
        ''' </summary>
        Private Sub uciUltraCalendarInfo_AfterActiveDayChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AfterActiveDayChangedEventArgs) Handles uciUltraCalendarInfo.AfterActiveDayChanged
            Me.Cursor = Cursors.WaitCursor

            Try
                ColorCodeCalendar()
                mSelectedRow = 0
                mLastSortedColumn = ""
                DisplaySchedules(umvScheduleMaster.CalendarInfo.ActiveDay.Date)
                btnSelectedDate.Text = umvScheduleMaster.CalendarInfo.ActiveDay.Date.ToShortDateString
                mSelectedValue = False
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                ' Reset the mouse cursor
                Me.Cursor = Cursors.Default
            End Try
        End Sub


        ''' <summary>
        ''' Repaints the grid while it scrolls.
        ''' </summary>
        Private Sub dgAppointments_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgAppointments.Scroll
            dgAppointments.Refresh()
        End Sub

        ''' <summary>
        ''' Moves the calendar to the first day of the month at the scrollbar position without
        ''' loading that day's schedules. mDoNotPingDataBase is set before the active day changes,
        ''' so DisplaySchedules, called from the AfterActiveDayChanged handler, only updates the
        ''' labels and clears the flag. The flag is cleared again at the end here.
        ''' </summary>
        Private Sub hsbMonth_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsbMonth.Scroll

            Me.Cursor = Cursors.WaitCursor
            Dim numberScroll As Integer
            Dim hscroll As HScrollBar = CType(sender, HScrollBar)
            Dim dateInfo As Infragistics.Win.UltraWinSchedule.Day
            Dim scrollDate As Date

            Dim FoundDate As Date


            ' Value 1 stands for MinDate's month, so NewValue - 1 months are added to MinDate.
            numberScroll = e.NewValue - 1
            FoundDate = uciUltraCalendarInfo.MinDate.AddMonths(numberScroll)

            mDoNotPingDataBase = True
            ' Steps back to day 1 of that month; for example, a FoundDate on day 17 moves back 16
            ' days.
            scrollDate = DateAdd("D", -1 * DatePart("D", FoundDate) + 1, FoundDate)
            dateInfo = uciUltraCalendarInfo.GetDay(scrollDate, True)

            ' Set current month to today's month
            uciUltraCalendarInfo.AllowAllDayEvents = True
            uciUltraCalendarInfo.ActiveDay.Reset()
            uciUltraCalendarInfo.ActiveDay = dateInfo

            Me.Cursor = Cursors.Default
            mDoNotPingDataBase = False
        End Sub

        ''' <summary>
        ''' Keeps the form at least 967 wide and 668 high: a smaller size is set back to those
        ''' values. Above them, the appointment group, grid header and grid widen with the client
        ''' area, keeping margins of 10 or 20. A minimised form is left unchanged.
        ''' </summary>
        Private Sub frmViewAppointments_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
            If Me.WindowState <> FormWindowState.Minimized Then
                If Me.Height >= 668 And Me.Width >= 967 Then
                    'Resize Main Group Areas
                    If grpAppt.Visible Then
                        With grpAppt
                            .Width = Me.ClientSize.Width - 10
                        End With
                        With lblGridHeader
                            .Width = Me.ClientSize.Width - 20
                        End With
                        With dgAppointments
                            .Width = Me.ClientSize.Width - 20
                        End With
                    End If
                Else
                    Me.Height = 668
                    Me.Width = 967
                End If
            End If
        End Sub

    End Class

End Namespace
