' Lets staff pick a clinic and a day on a multi-month calendar, lists the group education classes
' scheduled there that day, and prints a class roster for the selected class or for every listed
' class. Load fills the month and year combos, sets the calendar range, loads the agency's
' clinics, colours the calendar days and shows today's classes. Clinic changes, calendar clicks
' and month or year changes all end in DisplayClassSchedules, which replaces
' mGroupClassRosterListItems and resets mGroupClassRosterListItem; OK then builds the report from
' those two fields. Combo handlers are detached whenever code sets those combos, so that the
' change does not start another refresh.
Option Explicit On

Imports WIC.Common
Imports WIC.Utilities
Imports WIC.Calendar
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Security
Imports WIC.LocalCache
Imports DRALENIA.BPDS
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports WIC.Shared.Settings
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports System.Text

Namespace WIC.Windows.Calendar
Public Class frmGenerateClassRoster

    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Class Level 'Private' Declarations "

    Private Const Title As String = "Generate Group Class Roster"
    Private Const GridHeader As String = "Scheduled Group Education Class Enrollment:"
    Private Const TableMappingName As String = "GroupClassRosterListItems"
    Private Const TimeColumnName As String = "Time"
    Private Const TimeColumnHeading As String = "Time"
    Private Const TimeColumnWidth As Integer = 75
    Private Const SeatsColumnName As String = "SeatAvailable"
    Private Const SeatsColumnHeading As String = "Seats " & ChrW(3)
    Private Const SeatsColumnWidth As Integer = 40
    Private Const EnrolledColumnName As String = "SeatsFilled"
    Private Const EnrolledColumnHeading As String = "Enrollment " & ChrW(3)
    Private Const EnrolledColumnWidth As Integer = 65
    Private Const TopicColumnName As String = "ClassTopic"
    Private Const TopicColumnHeading As String = "Topic"
    Private Const TopicColumnWidth As Integer = 190
    Private Const ResourceColumnName As String = "ResourceName"
    Private Const ResourceColumnHeading As String = "Resource"
    Private Const ResourceColumnWidth As Integer = 95
    Private Const LanguageColumnName As String = "Language"
    Private Const LanguageColumnHeading As String = "Language"
    Private Const LanguageColumnWidth As Integer = 65
    Private Const ReportParameterCount As Integer = 12

    ''' <summary>
    ''' Filters every clinic, schedule and roster query, so it needs to be set through AgencyId
    ''' before the form loads.
    ''' </summary>
    Private mAgencyId As String
    ''' <summary>
    ''' Holds the classes for the day last shown; the grid is bound to this list, so a grid row
    ''' number indexes straight into it.
    ''' </summary>
    Private mGroupClassRosterListItems As New GroupClassRosterListItems
    ''' <summary>
    ''' The class printed when Select All is unchecked; its ClassDate also fills the report period,
    ''' so it must be set whenever OK prints.
    ''' </summary>
    Private mGroupClassRosterListItem As GroupClassRosterListItem
    Private mResourceManager As ResourceManager
    Private mBrokenRules As New Rules
    ''' <summary>
    ''' Sort state is kept here between header clicks and handed to SortDataGrid each time.
    ''' </summary>
    Private mSortDirection As SortDirection
    Private mSortColumn As String

#End Region

#Region " Construction "

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property
#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Reads service sites from the local reference cache, keeps those of this agency and binds
    ''' them to the clinic combo, preselecting the current staff member's clinic. The selection
    ''' handler is detached first so binding and preselection do not call ShowMasterCalendar or
    ''' DisplayClassSchedules; Finally reattaches it even when loading fails. With no matching sites
    ''' the combo is left unbound.
    ''' </summary>
    Private Sub LoadClinics()

        Dim lServiceSites As ServiceSites
        Dim lServiceSite As ServiceSite
        Dim sb As StringBuilder
        Dim localRefData As LocalReferenceData
        Dim lFilters As Filters
        Dim lAuthenticationManager As AuthenticationManager

        Try

            RemoveHandler cboClinic.SelectedIndexChanged, AddressOf cboClinic_SelectedIndexChanged

            lServiceSites = New ServiceSites
            localRefData = New LocalReferenceData
            lFilters = New Filters

            localRefData.GetData(LocalReferenceData.TableEnum.ServiceSite, Mapping.ServiceSiteMapping.GetMappings, lServiceSites, Nothing, False)

            lFilters.Add(New Filter("AgencyId", OperatorType.Equal, mAgencyId), ComparerType.And)
            lServiceSites = CType(lServiceSites.Search(lFilters), ServiceSites)

            If lServiceSites.Count > 0 Then

                For Each lServiceSite In lServiceSites

                    sb = New StringBuilder

                    With sb
                        ' Builds the display text from the id and the name, so site "12" named
                        ' "North" shows as "12 - North"; ValueMember still returns the bare id.
                        .Append(lServiceSite.ServiceSiteId)
                        .Append(" - ")
                        .Append(lServiceSite.Name)
                    End With

                    lServiceSite.Name = sb.ToString

                Next

                sb = Nothing

                lAuthenticationManager = New AuthenticationManager

                With cboClinic
                    ' A fresh BindingContext gives this combo its own current position over the
                    ' list.
                    .BindingContext = New System.Windows.Forms.BindingContext
                    .DataSource = lServiceSites
                    .ValueMember = "ServiceSiteId"
                    .DisplayMember = "Name"
                    .SelectedValue = ApplicationManager.CurrentStaffMember.Location.ClinicId
                End With

            End If

        Catch ex As Exception

            Throw (ex)

        Finally

            AddHandler cboClinic.SelectedIndexChanged, AddressOf cboClinic_SelectedIndexChanged

        End Try


    End Sub

    ''' <summary>
    ''' Adds one column style per displayed property of the roster items; the style's MappingName
    ''' matches the bound list's type name, which is how the DataGrid picks this style for the list.
    ''' </summary>
    Public Sub LoadGridLayout()

        Dim lTableStyle As DataGridTableStyle

        Try

            lTableStyle = New DataGridTableStyle
            lTableStyle.RowHeadersVisible = False

            lTableStyle.MappingName = TableMappingName

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, TimeColumnName, TimeColumnHeading, TimeColumnWidth, String.Empty, HorizontalAlignment.Left, False)

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, SeatsColumnName, SeatsColumnHeading, SeatsColumnWidth, String.Empty, HorizontalAlignment.Right, False)

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, EnrolledColumnName, EnrolledColumnHeading, EnrolledColumnWidth, String.Empty, HorizontalAlignment.Right, False)

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, TopicColumnName, TopicColumnHeading, TopicColumnWidth, String.Empty, HorizontalAlignment.Left, False)

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, ResourceColumnName, ResourceColumnHeading, ResourceColumnWidth, String.Empty, HorizontalAlignment.Left, False)

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, LanguageColumnName, LanguageColumnHeading, LanguageColumnWidth, String.Empty, HorizontalAlignment.Left, False)

            dgGroupClasses.TableStyles.Add(lTableStyle)
            ' Header clicks are handled in dgGroupClasses_MouseUp, which sorts through
            ' GuiUtils.SortDataGrid.
            dgGroupClasses.AllowSorting = True

            lTableStyle = Nothing

        Catch ex As Exception

            Throw (ex)

        End Try


    End Sub

    ''' <summary>
    ''' Loads the selected clinic's classes for the given day, but only when that day lies within
    ''' the calendar's MinDate to MaxDate range; outside it an empty list is shown. Each item gets a
    ''' display Time range, the grid is rebound, the first row becomes the current class, and the
    ''' month and year combos are synced to the calendar's first visible month.
    ''' </summary>
    Private Sub DisplayClassSchedules(ByVal selectedDate As Date)

        Dim time As String
        Dim classTime As Date
        Dim classEndTime As String
        Dim lGroupClassRosterListItem As GroupClassRosterListItem
        Dim year As Int32

        Try

            If umvMultiCalendar.CalendarInfo.MinDate <= selectedDate AndAlso selectedDate <= umvMultiCalendar.CalendarInfo.MaxDate Then

                mGroupClassRosterListItems = Instance.CalendarServicesAgent.GetGroupClassRosterList(mAgencyId, CStr(cboClinic.SelectedValue), selectedDate)

            Else

                mGroupClassRosterListItems = New GroupClassRosterListItems

            End If

            ' Unbinding first means an empty day leaves the grid blank instead of showing the
            ' previous day's rows.
            dgGroupClasses.DataSource = Nothing

            If mGroupClassRosterListItems.Count > 0 Then

                ' Sorting before binding makes row 0 the earliest class, which becomes the default
                ' selection below.
                mGroupClassRosterListItems.Sort("ClassTime", SortDirection.Ascending)

                For Each lGroupClassRosterListItem In mGroupClassRosterListItems
                    time = lGroupClassRosterListItem.ClassTime
                    ' The end time is the start time plus Duration minutes.
                    classTime = CDate(WIC.Common.Utilities.ConvertStringToTime(time)).AddMinutes(lGroupClassRosterListItem.Duration)
                    classEndTime = WIC.Common.Utilities.ConvertTimeToString(classTime)
                    ' Each string's first two characters are read as hours and the next two as
                    ' minutes, so ClassTime "0930" with an end string of "1015" displays "09:30 -
                    ' 10:15"; both strings need at least four characters.
                    lGroupClassRosterListItem.Time = time.Substring(0, 2) & ":" & time.Substring(2, 2) & " - " & classEndTime.Substring(0, 2) & ":" & classEndTime.Substring(2, 2)
                Next

                dgGroupClasses.DataSource = mGroupClassRosterListItems

                ' Preselecting row 0 lets OK print without a click. On an empty day
                ' mGroupClassRosterListItem keeps whatever it held before, and only a calendar
                ' click clears it.
                dgGroupClasses.Select(0)
                mGroupClassRosterListItem = mGroupClassRosterListItems(0)

                lblGridTitle.Text = GridHeader & ControlChars.NewLine & cboClinic.Text & " - " & selectedDate.ToString("MM/dd/yyyy")

            Else

                lblGridTitle.Text = String.Empty

            End If

            ' Setting the combos here would otherwise raise their SelectedIndexChanged handlers,
            ' which call SetCalendarMonth and come back into this method.
            Try

                RemoveHandler cboMonth.SelectedIndexChanged, AddressOf cboMonth_SelectedIndexChanged
                RemoveHandler cboYear.SelectedIndexChanged, AddressOf cboYear_SelectedIndexChanged

                WIC.Common.Utilities.SetComboBoxValue(cboMonth, CStr(umvMultiCalendar.FirstMonth.MonthNumber))

                ' The year combo holds only this year and next year; when the calendar's first
                ' month falls in another year, no entry matches and the year selection stays
                ' unchanged.
                For year = 0 To cboYear.Items.Count - 1
                    If (cboYear.Items(year) = umvMultiCalendar.FirstMonth.Year.YearNumber) Then
                        cboYear.SelectedIndex = year
                        Exit For
                    End If
                Next

            Finally

                AddHandler cboMonth.SelectedIndexChanged, AddressOf cboMonth_SelectedIndexChanged
                AddHandler cboYear.SelectedIndexChanged, AddressOf cboYear_SelectedIndexChanged

            End Try

        Catch ex As Exception

            Throw (ex)

        End Try


    End Sub

    ''' <summary>
    ''' Binds the month combo to the Month dictionary list in SortValue order and selects the
    ''' current month. Today.Month.ToString gives an unpadded number, such as "7" for July, so
    ''' ExternalID values must use that form for the preselection to match. The combo's handler is
    ''' still attached here, but SetCalendarMonth does nothing yet because the year combo is still
    ''' empty.
    ''' </summary>
    Private Sub LoadMonth()

        Dim lMonth As DictionaryListItems

        Try

            lMonth = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.Month, False, False)
            lMonth.Sort("SortValue", SortDirection.Ascending)

            With cboMonth
                .BindingContext = New System.Windows.Forms.BindingContext()
                .DataSource = lMonth
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedValue = Today.Month.ToString
            End With

            cboMonth.Refresh()

        Catch ex As Exception

            Throw (ex)

        Finally

            lMonth = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Colours the calendar for one clinic over the whole displayed range. A business day is yellow
    ''' only when it has business hours and resource availability on the same date, and gray
    ''' otherwise. Holidays are painted red afterwards and today green last, so a later colour
    ''' overrides an earlier one on the same day.
    ''' </summary>
    Private Sub ShowMasterCalendar(ByVal clinicId As String)

        Dim availabilityDates As ResourceSchedules
        Dim lScheduleMaster As ScheduleMasters
        Dim lScheduleMasters As ScheduleMasters
        Dim lBusinessDay As BusinessDay
        Dim availabilityDateFilters As Filters
        Dim businessHourFilters As Filters
        Dim lHoliday As Holiday

        Try

            lScheduleMasters = New ScheduleMasters
            lScheduleMasters = Instance.CalendarServicesAgent.GetScheduleMasters(mAgencyId, clinicId, _
                                                               umvMultiCalendar.CalendarInfo.MinDate, _
                                                               umvMultiCalendar.CalendarInfo.MaxDate)

            availabilityDates = New ResourceSchedules
            availabilityDates = Instance.CalendarServicesAgent.GetResourceSchedules(mAgencyId, clinicId, umvMultiCalendar.CalendarInfo.MinDate, _
                                                                  umvMultiCalendar.CalendarInfo.MaxDate)

            lScheduleMaster = lScheduleMasters
            ' Resetting clears colours left over from the previously selected clinic before any
            ' day is repainted.
            uclUltraCalendarLook.DaysOfYearLook.Reset()

            For Each lBusinessDay In lScheduleMaster.BusinessDays

                'See if the businessDay is a workday and is available.
                businessHourFilters = New Filters
                businessHourFilters.Add(New Filter("BusinessDate", OperatorType.Equal, lBusinessDay.BusinessDate), ComparerType.And)

                availabilityDateFilters = New Filters
                availabilityDateFilters.Add(New Filter("AvailabilityDate", OperatorType.Equal, lBusinessDay.BusinessDate), ComparerType.And)

                If lScheduleMasters.BusinessHours.Contains(businessHourFilters) And availabilityDates.Contains(availabilityDateFilters) Then
                    uclUltraCalendarLook.DaysOfYearLook.Item(lBusinessDay.BusinessDate).Appearance.BackColor = Color.Yellow
                Else
                    uclUltraCalendarLook.DaysOfYearLook.Item(lBusinessDay.BusinessDate).Appearance.BackColor = Color.Gray
                End If

            Next

            For Each lHoliday In lScheduleMaster.Holidays
                uclUltraCalendarLook.DaysOfYearLook(lHoliday.HolidayDate).Appearance.BackColor = Color.Red
            Next

            lScheduleMaster = Nothing

            uclUltraCalendarLook.DaysOfYearLook(Today).Appearance.BackColor = Color.Green

            lScheduleMasters = Nothing

        Catch ex As Exception

            Throw (ex)

        End Try

    End Sub

    ''' <summary>
    ''' Fetches enrollment data for the class ids from GetClassScheduleIds, looks up the current
    ''' user's staff name, builds six report parameters (indexes 0 to 5) and sends one portrait,
    ''' single-sided copy to the reports printer. RPTPERIOD reads mGroupClassRosterListItem even
    ''' when Select All is checked, so a current class has to be set.
    ''' </summary>
    Private Sub GenerateGroupClassRoster()

        Dim lClassEnrollmentReportListItems As ClassEnrollmentReportListItems
        Dim lAuthenticationManager As New AuthenticationManager
        Dim lUserProfile As New UserProfile
        Dim staff As String
        Dim parameters() As ReportParameter

        Try

            lClassEnrollmentReportListItems = Instance.CalendarServicesAgent.GetClassEnrollmentReportData(GetClassScheduleIds)

            lUserProfile = Instance.SystemServicesAgent.GetUserProfile(lAuthenticationManager.CurrentUser.UserId)
            staff = lUserProfile.StaffMember

            ReDim parameters(5)
            parameters(0) = New ReportParameter
            parameters(0).Name = "RPTHEADING"
            parameters(0).Value = LocalCache.BusinessRules.GetReportHeading
            parameters(1) = New ReportParameter
            parameters(1).Name = "RPTSUBNAME"
            parameters(1).Value = ResourceManager.GetReportTitle(CrystalReportTypeEnum.GroupClassRoster)
            parameters(2) = New ReportParameter
            parameters(2).Name = "RPTPERIOD"
            parameters(2).Value = mGroupClassRosterListItem.ClassDate.ToString("MM/dd/yyyy")
            parameters(3) = New ReportParameter
            parameters(3).Name = "USERNAME"
            parameters(3).Value = staff
            parameters(4) = New ReportParameter
            parameters(4).Name = "RPTID"
            parameters(4).Value = ResourceManager.GetReportID(CrystalReportTypeEnum.GroupClassRoster)
            parameters(5) = New ReportParameter
            parameters(5).Name = "INCLUDEGRANTEES"
            ' CInt of a VB True is -1, so Math.Abs turns the setting into "1" when enabled and "0"
            ' when not.
            parameters(5).Value = CStr(Math.Abs(CInt(BusinessRules.GetIncludeGranteesEnabled)))

            ReportManager.SendReportToPrinter(New GroupClassRosterReportDefinition(lClassEnrollmentReportListItems, parameters), _
                                              PrinterType.Reports, 1, PaperOrientation.Portrait, DuplexSetting.Simplex)

        Catch ex As Exception

            Throw (ex)

        Finally

            lAuthenticationManager = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' With Select All checked, returns the ids of every non-Nothing listed class joined by commas,
    ''' with a comma only between ids, so ids 14, 15 and 22 give "14,15,22" and an empty list gives
    ''' an empty string. Otherwise it returns only the current class's id.
    ''' </summary>
    Private Function GetClassScheduleIds() As String

        Dim classScheduleIds As String = String.Empty
        Dim count As Int32
        Dim classItem As WIC.Calendar.GroupClassRosterListItem

        If Me.chkSelectAll.Checked Then
            If Not mGroupClassRosterListItems Is Nothing Then
                For count = 0 To mGroupClassRosterListItems.Count - 1
                    classItem = mGroupClassRosterListItems.Item(count)
                    If Not classItem Is Nothing Then
                        If classScheduleIds.Length > 0 Then classScheduleIds = classScheduleIds & ","
                        classScheduleIds = classScheduleIds & CStr(classItem.ClassScheduleId)
                    End If
                Next
            End If
        Else
            classScheduleIds = CStr(mGroupClassRosterListItem.ClassScheduleId)
        End If
        Return classScheduleIds
    End Function


    ''' <summary>
    ''' Moves the calendar to the first day of the month chosen in the combos and then reloads the
    ''' classes for that active day when a clinic is selected. Both combos need a selection; during
    ''' Load the month combo raises its event before the year combo has items, and this guard makes
    ''' that call a no-op.
    ''' </summary>
    Private Sub SetCalendarMonth()

        Dim lDay As Infragistics.Win.UltraWinSchedule.Day
        Dim date1 As Date

        If cboMonth.SelectedIndex >= 0 AndAlso cboYear.SelectedIndex >= 0 Then

            ' Builds a month-first string such as "7/01/" plus the year text; CDate parses it with
            ' the current culture's date order.
            date1 = CDate(cboMonth.SelectedValue & "/01/" & cboYear.Text)
            lDay = uciUltraCalendarInfo.GetDay(date1, True)
            uciUltraCalendarInfo.AllowAllDayEvents = True
            uciUltraCalendarInfo.ActiveDay.Reset()
            uciUltraCalendarInfo.ActiveDay = lDay

            umvMultiCalendar.FirstMonth = uciUltraCalendarInfo.GetMonth(CDate(date1))

            If cboClinic.SelectedIndex >= 0 Then
                ' The active day is the first of the month, which before MinDate falls outside the
                ' range, so DisplayClassSchedules shows an empty grid for the current month.
                DisplayClassSchedules(umvMultiCalendar.CalendarInfo.ActiveDay.Date)
            End If

        End If

    End Sub


#End Region

#Region "  Event Handlers  "

    ''' <summary>
    ''' Runs setup in order: month combo, year combo, calendar range, clinics, calendar colours for
    ''' the selected clinic, today's classes, then grid layout. Clinics must load before
    ''' ShowMasterCalendar because it reads the clinic combo's selection. Any failure is reported
    ''' through HandleException and the cursor is always restored.
    ''' </summary>
    Private Sub frmGenerateClassRoster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim todayOneYearOut As Date

        Me.Cursor = Cursors.WaitCursor

        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & _
            "..\help\Clinic.chm"


        Try

            mResourceManager = New ResourceManager
            Me.Icon = mResourceManager.GetIcon(4047)

            Me.Text = Title

            LoadMonth()
            'Load the year in the year combo (this year and next year). For example, if this year is 1999, then load 1999 and 2000 in the combo
            With cboYear
                .Items.Add(Today.Year)
                .Items.Add(Today.Year + 1)
                ' Selecting index 0 raises cboYear_SelectedIndexChanged, which runs
                ' SetCalendarMonth; no clinic is loaded yet, so no classes are fetched.
                .SelectedIndex = 0
            End With

            ' Despite its name this is the last day of the current month this year; adding a year
            ' below makes MaxDate the same month-end next year. For a leap-year February the 29th
            ' becomes the 28th, because DateAdd moves to the last valid day.
            todayOneYearOut = CDate(Today.Month & "/" & Date.DaysInMonth(Today.Year, Today.Month) & "/" & Today.Year)

            ' Min date is used as the minimum range of dates the calendar will display.
            uciUltraCalendarInfo.MinDate = Today.Date

            ' Max date is used as the maximum range of dates the calendar will display.
            uciUltraCalendarInfo.MaxDate = DateAdd(DateInterval.Year, 1, todayOneYearOut)

            LoadClinics()

            ShowMasterCalendar(CStr(cboClinic.SelectedValue))

            DisplayClassSchedules(Today.Date)

            LoadGridLayout()


        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' A clinic change repaints the calendar for the new clinic and reloads classes for the day
    ''' already active, without moving the calendar.
    ''' </summary>
    Private Sub cboClinic_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboClinic.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor

        Try

            ShowMasterCalendar(CStr(cboClinic.SelectedValue))
            DisplayClassSchedules(umvMultiCalendar.CalendarInfo.ActiveDay.Date)

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            ' Only a printed roster sets OK, which closes the dialog; btnOk has no DialogResult of its
            ' own, as Mono closes a modal form as soon as its button sets one.
            If Me.dgGroupClasses.RowCount = 0 OrElse Me.dgGroupClasses.SelectedRowCount = 0 Then

                MsgBox("No group education class is scheduled for selected clinic and day.", MsgBoxStyle.Information, Me.Text)
                Me.DialogResult = System.Windows.Forms.DialogResult.None

            Else

                GenerateGroupClassRoster()
                Me.DialogResult = System.Windows.Forms.DialogResult.OK

            End If

        Catch ex As Exception

            ' A failed print leaves DialogResult at None, so the dialog stays open after the error
            ' is shown.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Clearing the current class first means a day with no classes leaves nothing selected, and OK
    ''' then stops at its empty-grid check.
    ''' </summary>
    Private Sub umvMultiCalendar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umvMultiCalendar.Click

        Dim displayDate As Date

        Me.Cursor = Cursors.WaitCursor

        Try

            mGroupClassRosterListItem = Nothing
            displayDate = CDate(umvMultiCalendar.CalendarInfo.ActiveDay.Date)
            DisplayClassSchedules(displayDate)

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Sorts by the clicked column only on a header click, and not when the preceding mouse-down
    ''' began a column resize. The column's MappingName is taken from the grid's first table style
    ''' using the hit column index.
    ''' </summary>
    Private Sub dgGroupClasses_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgGroupClasses.MouseUp

        If Not IsGridResize Then

            Me.Cursor = Cursors.WaitCursor

            Dim loc As New Point(e.X, e.Y)
            Dim hitTestInfo As System.Windows.Forms.DataGrid.HitTestInfo = CType(sender, System.Windows.Forms.DataGrid).HitTest(loc)

            Try

                If hitTestInfo.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnHeader Then
                    WIC.Windows.Common.GuiUtils.SortDataGrid(dgGroupClasses, dgGroupClasses.TableStyles(dgGroupClasses.TableStyles(0).MappingName).GridColumnStyles(hitTestInfo.Column).MappingName, mSortColumn, mSortDirection)
                End If

            Catch ex As Exception

                HandleException(ex, Me.Text)

            Finally

                loc = Nothing
                hitTestInfo = Nothing

                Me.Cursor = Cursors.Default

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Set on every mouse-down on the grid and read on the matching mouse-up; a failed hit test
    ''' counts as no resize.
    ''' </summary>
    Private IsGridResize As Boolean = False
    Private Sub dgCurrentIncome_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgGroupClasses.MouseDown
        Try
            Dim ht As System.Windows.Forms.DataGrid.HitTestInfo = dgGroupClasses.HitTest(e.X, e.Y)
            IsGridResize = (ht.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnResize)
        Catch ex As Exception
            IsGridResize = False
        End Try
    End Sub

    ''' <summary>
    ''' The current cell's row number indexes mGroupClassRosterListItems directly, so this depends
    ''' on the grid rows being in the same order as that list.
    ''' </summary>
    Private Sub dgGroupClasses_SelectionChanged() Handles dgGroupClasses.SelectionChanged

        Me.Cursor = Cursors.WaitCursor

        Try

            mGroupClassRosterListItem = mGroupClassRosterListItems(dgGroupClasses.CurrentCell.RowNumber)

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Month and year changes both go through SetCalendarMonth; changes made in code by
    ''' DisplayClassSchedules do not reach here because it detaches these handlers first.
    ''' </summary>
    Private Sub cboMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMonth.SelectedIndexChanged

        Try

            SetCalendarMonth()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try

    End Sub

    Private Sub cboYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYear.SelectedIndexChanged

        Try

            SetCalendarMonth()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try

    End Sub

#End Region

End Class
End Namespace
