' Runs a dialog in which staff enroll a household member in a group education class, or move an
' existing enrollment to another class. Initialize fills the year, month, clinic and member
' combos, then loads the clinic's schedule masters, appointment masters, fully booked dates and
' today's classes, and colours the calendar through UpdateCalendar. Month, year, calendar-day and
' clinic changes reload the grid and the day colours; mInvokedBy records which control started a
' change, so the combos and the calendar do not keep re-triggering each other. The OK button and
' the schedule menu run ProcessEnrollMent, which calls Verify, checks the member's other
' appointments for overlap, and hands off to ScheduleEnrollment's confirmation dialog. Callers set
' Mode, HouseholdId, Participant and, when rescheduling, OriginalClassScheduleListItem before the
' form loads.
Imports WIC.Calendar
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common

Imports WIC.Windows.Common.GuiUtils
Imports Infragistics.Win.UltraWinSchedule

Namespace WIC.Windows.Calendar
Public Class frmScheduleGroupClass
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    ''' <summary>
    ''' Compared with FormModeEnum values. In Reschedule mode the title changes, the
    ''' original-enrollment group box and the previous-class button appear, and the original item is
    ''' sent to the confirmation dialog.
    ''' </summary>
    Private mMode As String
    Private mHouseholdId As String
    ''' <summary>
    ''' The enrollment being moved. LoadMember uses it to preselect the member and Initialize uses
    ''' it to preselect the clinic. It is replaced after a confirmed reschedule, when another member
    ''' is picked in Reschedule mode, and when a previous class is chosen.
    ''' </summary>
    Private mOriginalClassScheduleListItem As WIC.Calendar.ClassScheduleListItem
    Private mOriginalClinic As String
    Private mRowIndex As Integer
    Private mParticipant As WIC.Participant.Participant
    ''' <summary>
    ''' The clinic and agency start as the logged-on staff member's location.
    ''' cboClinic_SelectedIndexChanged and btnPrevSchClass_Click overwrite them, and every later
    ''' service call uses the new values.
    ''' </summary>
    Private mCurrentClinicId As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
    Private mCurrentAgencyId As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
    Private mCurrentStaff As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Identity.Name
    ''' <summary>
    ''' Holds the full household member list from LoadMember, including members of other agencies,
    ''' and is searched by StateWicId to fill the frequency and method labels.
    ''' </summary>
    Private mMemberListItems As New WIC.Participant.MemberListItems
    ''' <summary>
    ''' Business days, hours and holidays are replaced each time LoadScheduleMaster runs. Business
    ''' days drive the Notes button and the calendar colours, and holidays are painted red.
    ''' </summary>
    Private mBusinessDays As New WIC.Calendar.BusinessDays
    Private mBusinessHours As New WIC.Calendar.BusinessHours
    Private mHolidays As New WIC.Calendar.Holidays
    ''' <summary>
    ''' Classes for the active day as returned by the calendar service. After each load, every
    ''' ClassTime is rewritten to "start - end" display text. The grid is bound to a copy with
    ''' duplicate ClassScheduleIds removed, and Verify and ProcessEnrollMent index this list by grid
    ''' row.
    ''' </summary>
    Private mClassScheduleListItems As New WIC.Calendar.ClassScheduleListItems
    ''' <summary>
    ''' The class chosen for enrollment. ProcessEnrollMent sets it from the current grid row and
    ''' Verify sets it from the selected row; ScheduleEnrollment then reads and edits it.
    ''' </summary>
    Private mClassScheduleListItem As WIC.Calendar.ClassScheduleListItem
    Private mDateValue As DateTime
    Private mUtils As WIC.Common.Utilities
    ''' <summary>
    ''' Its AppointmentMasters are read by IsResourceAssigned when UpdateCalendar decides which days
    ''' to paint yellow.
    ''' </summary>
    Private mAppointmentInfo As WIC.Calendar.AppointmentInfo
    ''' <summary>
    ''' Keys are the first column of each row from IsDatesFullyBooked, and each value is "Y". A key
    ''' that equals a business date makes UpdateCalendar paint that day turquoise.
    ''' </summary>
    Private mDatesBooked As Hashtable
    Private mDatesBookedDS As DataSet
    ''' <summary>
    ''' Stays False until Initialize has finished. Until then, month and year changes only position
    ''' the calendar on today, and SetMonthCalendar activates the requested day instead of
    ''' mSelectedCalendarDate.
    ''' </summary>
    Private mIsMonthYearLoaded As Boolean = False
    Private mMonthYearValue As String
    ''' <summary>
    ''' The day last chosen on the calendar. ReLoadCalendarAndGrid refills the grid only when the
    ''' displayed month is the month of this date; otherwise it clears the grid.
    ''' </summary>
    Private mSelectedCalendarDate As Date
    ''' <summary>
    ''' Holds "" when idle, "Date" while a month or year combo change is being handled, and
    ''' "Calendar" while a calendar change is being handled. A handler claims it only when it is
    ''' empty and clears it only when it holds that handler's own value, so events raised further
    ''' down see which control started the change.
    ''' </summary>
    Private mInvokedBy As String
    ''' <summary>
    ''' Set by ReLoadCalendarAndGrid. When a month or year combo change moves the active day,
    ''' AfterActiveDayChanged refreshes the grid only if this is True, meaning the selected day lies
    ''' in the shown month.
    ''' </summary>
    Private mLoadGrid As Boolean = True
    ''' <summary>
    ''' The original class date captured at load. In Reschedule mode, cboMember_SelectedIndexChanged
    ''' searches that date's classes for the newly picked member's enrollment.
    ''' </summary>
    Private mFirstClassDay As Date
    ''' <summary>
    ''' Becomes True once a confirmed enrollment is for the same StateWicId as Participant, and then
    ''' stays True. Assigning Participant resets it to False.
    ''' </summary>
    Private mGivenMemberHadAppoinmentScheduled As Boolean

    ''' <summary>
    ''' AddAppointments uses this as the grid caption prefix and appends the clinic name and the
    ''' active date.
    ''' </summary>
    Private Const CaptionText As String = "Scheduled Group Education Class Enrollment:"
    ''' <summary>
    ''' Initialize replaces "Schedule" in the title with this text. For household H1 the title
    ''' "Schedule Group Education Class for Household (H1)" becomes "Reschedule Group Education
    ''' Class for Household (H1)".
    ''' </summary>
    Private Const Reschedule As String = "Reschedule"
    Private Const FormTitle As String = "Schedule Group Education Class for Household"
    ''' <summary>
    ''' AddAppointments uses this as the table style's MappingName. The DataGrid applies a style
    ''' only when its MappingName matches the name of the bound list.
    ''' </summary>
    Private Const TableMappingName As String = "ClassScheduleListItems"

    ''' <summary>
    ''' Each column name below is a ClassScheduleListItem property shown by the grid. ClassTime is
    ''' also the sort key used before the times are reformatted.
    ''' </summary>
    Private Const ClassTimeColumnName As String = "ClassTime"
    Private Const ClassTimeDisplayName As String = "Time"
    Private Const ClassTimeColumnWidth As Integer = 130

    Private Const SeatAvailableColumnName As String = "SeatAvailable"
    Private Const SeatAvailableDisplayName As String = "Seats"
    Private Const SeatAvailableWidth As Integer = 100

    Private Const SeatsFilledColumnName As String = "SeatsFilled"
    Private Const SeatsFilledDisplayName As String = "Enrolled"
    Private Const SeatsFilledColumnWidth As Integer = 100

    Private Const ClassTopicColumnName As String = "ClassTopic"
    Private Const ClassTopicDisplayName As String = "Topic"
    Private Const ClassTopicColumnWidth As Integer = 135

    Private Const ResourceNameColumnName As String = "ResourceName"
    Private Const ResourceNameDisplayName As String = "Resource"
    Private Const ResourceNameColumnWidth As Integer = 190

    Private Const LanguageColumnName As String = "Language"
    Private Const LanguageDisplayName As String = "Language"
    Private Const LanguageColumnWidth As Integer = 100

#Region "Properties"

    Public Property Mode() As String
        Get
            Return mMode
        End Get
        Set(ByVal Value As String)
            mMode = Value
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

    Public Property OriginalClassScheduleListItem() As WIC.Calendar.ClassScheduleListItem
        Get
            Return mOriginalClassScheduleListItem
        End Get
        Set(ByVal Value As WIC.Calendar.ClassScheduleListItem)
            mOriginalClassScheduleListItem = Value

        End Set
    End Property

    Public Property RowIndex() As Integer
        Get
            Return mRowIndex
        End Get
        Set(ByVal Value As Integer)
            mRowIndex = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning a participant clears the flag that records whether that participant's member was
    ''' enrolled.
    ''' </summary>
    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
            mGivenMemberHadAppoinmentScheduled = False
        End Set
    End Property

    ''' <summary>
    ''' Lets the caller learn, after the dialog closes, whether any confirmed enrollment was for the
    ''' Participant's own member.
    ''' </summary>
    Public ReadOnly Property GivenMemberHadAppoinmentScheduled() As Boolean
        Get
            Return mGivenMemberHadAppoinmentScheduled
        End Get
    End Property


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Binds the month combo to the ApptMonth dictionary list in SortValue order. Initialize then
    ''' selects Date.Today.Month.ToString, and the handlers apply CInt to SelectedValue, so
    ''' ExternalID carries the month number.
    ''' </summary>
    Private Sub LoadMonth()
        Dim lrefData As WIC.LocalCache.DictionaryListItems
        Try
            ' The handler is detached while the combo is rebound, so assigning DataSource and
            ' SelectedIndex = -1 does not start a calendar reload.
            RemoveHandler cboMonth.SelectedIndexChanged, AddressOf cboMonth_SelectedIndexChanged

            lrefData = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ApptMonth, False, False)
            lrefData.Sort("SortValue", SortDirection.Ascending)

            With cboMonth
                ' A new BindingContext gives the combo its own currency manager, so its position
                ' is not shared with any other control bound to the same list.
                .BindingContext = New BindingContext()
                .DataSource = lrefData
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With

            cboMonth.Refresh()
            AddHandler cboMonth.SelectedIndexChanged, AddressOf cboMonth_SelectedIndexChanged
        Catch ex As Exception
            Throw ex
        Finally
            lrefData = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Offers only the current year and the next one, which covers the calendar range of today
    ''' through a year ahead. Items are added without clearing, so this runs once, from Initialize.
    ''' </summary>
    Private Sub LoadYear()
        Try

            RemoveHandler cboYear.SelectedIndexChanged, AddressOf cboYear_SelectedIndexChanged
            RemoveHandler cboMonth.SelectedIndexChanged, AddressOf cboMonth_SelectedIndexChanged

            cboYear.Items.Add(Date.Today.Year.ToString)
            cboYear.Items.Add((Date.Today.Year + 1).ToString)

            AddHandler cboYear.SelectedIndexChanged, AddressOf cboYear_SelectedIndexChanged
            AddHandler cboMonth.SelectedIndexChanged, AddressOf cboMonth_SelectedIndexChanged
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Reads the ServiceSite table from the local reference cache, keeps the sites of the current
    ''' agency, and binds them to the clinic combo showing "Id - Name". When no site matches, the
    ''' combo is left unbound and no clinic can be selected.
    ''' </summary>
    Private Sub LoadClinic()
        Dim lServiceSites As New WIC.Utilities.ServiceSites
        Try
            RemoveHandler cboClinic.SelectedIndexChanged, AddressOf cboClinic_SelectedIndexChanged

            Dim lrefData As New WIC.LocalCache.LocalReferenceData
            Dim lServiceSitesLocal As New WIC.Utilities.ServiceSites
            lrefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, lServiceSitesLocal, Nothing, False)
            Dim lFilters As New Filters
            ' Only the staff member's agency is offered. mCurrentAgencyId is read here before any
            ' previous-class selection can change it.
            lFilters.Add(New Filter("AgencyId", OperatorType.Equal, mCurrentAgencyId), ComparerType.And)
            lServiceSites = CType(lServiceSitesLocal.Search(lFilters), WIC.Utilities.ServiceSites)
            lrefData = Nothing
            lFilters = Nothing

            If lServiceSites.Count > 0 Then
                Dim lServiceSite As WIC.Utilities.ServiceSite
                For Each lServiceSite In lServiceSites
                    Dim lServiceSiteString As New System.Text.StringBuilder
                    With lServiceSiteString
                        .Append(lServiceSite.ServiceSiteId)
                        .Append(" - ")
                        .Append(lServiceSite.Name)
                    End With
                    ' Overwrites the site's Name in place. For site 7 named North, Name becomes "7
                    ' - North". AddAppointments later takes the text after the first hyphen for
                    ' the grid caption.
                    lServiceSite.Name = lServiceSiteString.ToString
                    lServiceSiteString = Nothing
                Next

                With cboClinic
                    .BindingContext = New BindingContext()
                    .DataSource = lServiceSites
                    .ValueMember = "ServiceSiteId"
                    .DisplayMember = "Name"
                    .SelectedIndex = -1
                End With
            End If

            AddHandler cboClinic.SelectedIndexChanged, AddressOf cboClinic_SelectedIndexChanged
        Catch ex As Exception
            Throw ex
        Finally
            lServiceSites = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Fetches the household's members from the participant service and labels each as "StateWicId
    ''' - MemberName". Only members of the current agency are bound to the combo. It then preselects
    ''' the original enrollment's member, or otherwise the Participant's member, while the change
    ''' handler is detached.
    ''' </summary>
    Private Sub LoadMember()
        Dim lMemberListItems As New WIC.Participant.MemberListItems
        Try
            RemoveHandler cboMember.SelectedIndexChanged, AddressOf cboMember_SelectedIndexChanged

            lMemberListItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetMemberListItems(HouseholdId)
            If lMemberListItems.Count > 0 Then
                Dim newMemberListItems As New WIC.Participant.MemberListItems
                Dim lMemberListItem As WIC.Participant.MemberListItem
                For Each lMemberListItem In lMemberListItems
                    Dim lMemberString As New System.Text.StringBuilder
                    With lMemberString
                        .Append(lMemberListItem.StateWicId)
                        .Append(" - ")
                        .Append(lMemberListItem.MemberName)
                    End With
                    ' The label is rewritten on every member, including members of other agencies
                    ' that are left out of the combo. The edited objects are the ones kept in
                    ' mMemberListItems.
                    lMemberListItem.MemberName = lMemberString.ToString
                    If lMemberListItem.AgencyId = mCurrentAgencyId Then
                        newMemberListItems.Add(lMemberListItem)
                    End If
                    lMemberString = Nothing
                Next

                If newMemberListItems.Count > 0 Then
                    With cboMember
                        .BindingContext = New BindingContext()
                        .DataSource = newMemberListItems
                        .ValueMember = "StateWicId"
                        .DisplayMember = "MemberName"
                        .SelectedIndex = -1
                    End With
                End If

                ' Keeps the unfiltered list, so the label lookups in Initialize and in the
                ' handlers search every household member.
                mMemberListItems = lMemberListItems

                ' This selection happens while the handler is detached, so the frequency labels
                ' are not filled here. Initialize fills them right after LoadMember returns.
                If Not mOriginalClassScheduleListItem Is Nothing Then
                    cboMember.SelectedValue = mOriginalClassScheduleListItem.StateWicId
                Else
                    If Not mParticipant Is Nothing Then
                        cboMember.SelectedValue = mParticipant.StateWicId
                    End If
                End If

            End If
            AddHandler cboMember.SelectedIndexChanged, AddressOf cboMember_SelectedIndexChanged
        Catch ex As Exception
            Throw ex
        Finally
            lMemberListItems = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Unbinds the grid and removes its table styles, so that AddAppointments can add a fresh style
    ''' with the same MappingName. Every grid refresh calls the two methods in this order.
    ''' </summary>
    Private Sub ClearDataGrid()
        Try
            dgAppointments.DataSource = Nothing
            dgAppointments.TableStyles.Clear()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Builds the six-column table style, binds the grid to mClassScheduleListItems with duplicate
    ''' ClassScheduleIds removed, and selects the first row. OK is disabled first and enabled again
    ''' only when classes exist.
    ''' </summary>
    Private Sub AddAppointments()
        Dim lDataGridTableStyle As New DataGridTableStyle
        Dim lClassScheduleListItems As New WIC.Calendar.ClassScheduleListItems
        Dim lClassScheduleListItem As WIC.Calendar.ClassScheduleListItem
        Try
            lDataGridTableStyle.RowHeadersVisible = False

            btnOK.Enabled = False

            lDataGridTableStyle.MappingName = TableMappingName

            AddColumnToTableStyle(lDataGridTableStyle, ClassTimeColumnName, ClassTimeDisplayName, ClassTimeColumnWidth, "", HorizontalAlignment.Left, False)
            AddColumnToTableStyle(lDataGridTableStyle, SeatAvailableColumnName, SeatAvailableDisplayName, SeatAvailableWidth, "", HorizontalAlignment.Left, False)
            AddColumnToTableStyle(lDataGridTableStyle, SeatsFilledColumnName, SeatsFilledDisplayName, SeatsFilledColumnWidth, "", HorizontalAlignment.Left, False)
            AddColumnToTableStyle(lDataGridTableStyle, ClassTopicColumnName, ClassTopicDisplayName, ClassTopicColumnWidth, "", HorizontalAlignment.Left, False)
            AddColumnToTableStyle(lDataGridTableStyle, ResourceNameColumnName, ResourceNameDisplayName, ResourceNameColumnWidth, "", HorizontalAlignment.Left, False)
            AddColumnToTableStyle(lDataGridTableStyle, LanguageColumnName, LanguageDisplayName, LanguageColumnWidth, "", HorizontalAlignment.Left, False)

            dgAppointments.TableStyles.Add(lDataGridTableStyle)
            dgAppointments.AllowNavigation = False

            lDataGridTableStyle = Nothing

            Dim lFilters As Filters
            ' Keeps the first item for each ClassScheduleId. If two list entries share
            ' ClassScheduleId 5, the grid shows one row for it.
            For Each lClassScheduleListItem In mClassScheduleListItems
                lFilters = New Filters()
                lFilters.Add(New Filter("ClassScheduleId", OperatorType.Equal, lClassScheduleListItem.ClassScheduleId), ComparerType.And)
                If Not lClassScheduleListItems.Contains(lFilters) Then
                    lClassScheduleListItems.Add(lClassScheduleListItem)
                End If
            Next
            dgAppointments.DataSource = lClassScheduleListItems

            If mClassScheduleListItems.Count > 0 Then
                dgAppointments.Select(0)
                btnOK.Enabled = True
            End If

            dgAppointments.Refresh()

            ' For clinic text "7 - North", the text after the first hyphen is " North". The
            ' caption becomes the prefix, " North", " - " and the active day's short date.
            dgAppointments.CaptionText = New System.Text.StringBuilder(CaptionText).Append(cboClinic.Text.Substring(cboClinic.Text.IndexOf("-") + 1)).Append(" - ").Append(umvGroupClass.CalendarInfo.ActiveDay.Date.ToShortDateString).ToString
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Resets the calendar range to run from today through the date GetMonthEndDate gives for
    ''' today, plus one year. If the requested date falls in that range, or in the first or last
    ''' month of it, the month view is moved to that date's month. The optional arrow flag is not
    ''' read.
    ''' </summary>
    Private Sub SetMonthCalendar(ByVal SelectedDate As Date, Optional ByVal arrowflag As String = "")
        Dim lDay As Day
        Dim lsb As New System.Text.StringBuilder
        Try
            With uciUltraCalendarInfo
                .MinDate = Today
                .MaxDate = WIC.Common.Utilities.GetMonthEndDate(Convert.ToDateTime(Today)).AddYears(1)

                ' VB's And binds tighter than Or, so this reads (first month) Or (last month) Or
                ' (between MinDate and MaxDate). A date earlier in the current month passes
                ' through the first clause even though it is before MinDate.
                If Month(SelectedDate) = Month(.MinDate) And Year(SelectedDate) = Year(.MinDate) Or _
                    Month(SelectedDate) = Month(.MaxDate) And Year(SelectedDate) = Year(.MaxDate) Or _
                        (SelectedDate >= .MinDate And SelectedDate <= .MaxDate) Then
                    lDay = .GetDay(SelectedDate, True)
                    .AllowAllDayEvents = True
                    .ActiveDay.Reset()
                    ' After loading, the active day stays on mSelectedCalendarDate while
                    ' FirstMonth still moves to the requested month, so browsing months does not
                    ' change the chosen day.
                    If mIsMonthYearLoaded Then
                        .ActiveDay = .GetDay(mSelectedCalendarDate, True)
                    Else
                        .ActiveDay = lDay
                    End If

                    umvGroupClass.CalendarInfo.ActiveDay.Selected = True


                    umvGroupClass.FirstMonth = .GetMonth(SelectedDate)
                End If
            End With
        Catch ex As Exception
            Throw ex
        Finally
            lsb = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Fetches schedule masters for the current agency and clinic over the calendar's MinDate to
    ''' MaxDate, passing both as strings, and replaces the business days, hours and holidays with
    ''' the results. The month handler is detached for the duration of the call.
    ''' </summary>
    Private Sub LoadScheduleMaster()
        Dim lScheduleMasters As New WIC.Calendar.ScheduleMasters
        Try
            RemoveHandler cboMonth.SelectedIndexChanged, AddressOf cboMonth_SelectedIndexChanged

            Dim MonthYear As String = cboMonth.SelectedValue + "/" + cboYear.Text
            Dim strStartDate As String = umvGroupClass.CalendarInfo.MinDate
            Dim strEndDate As String = umvGroupClass.CalendarInfo.MaxDate
            lScheduleMasters = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetScheduleMasters(mCurrentAgencyId, mCurrentClinicId, strStartDate, strEndDate)

            mBusinessDays = lScheduleMasters.BusinessDays
            mBusinessHours = lScheduleMasters.BusinessHours
            mHolidays = lScheduleMasters.Holidays

            AddHandler cboMonth.SelectedIndexChanged, AddressOf cboMonth_SelectedIndexChanged

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Fills the original-enrollment labels from mOriginalClassScheduleListItem, which must not be
    ''' Nothing. It then sets the member text and fills the member's frequency and method labels.
    ''' The clinic label copies the clinic combo's current text.
    ''' </summary>
    Private Sub SetOrigEnrollmentInfo()

        lblOrigClinicValue.Text = cboClinic.Text
        lblOrigTopicVal.Text = mOriginalClassScheduleListItem.ClassTopic
        lblOrigDateVal.Text = mOriginalClassScheduleListItem.ClassDate

        ' A ClassTime without a colon is still in stored form and goes through
        ' ConvertStringToTime. A ClassTime with a colon is already display text and is shown as it
        ' is.
        If mOriginalClassScheduleListItem.ClassTime.IndexOf(":") = -1 Then
            lblOrigTimeVal.Text = WIC.Common.Utilities.ConvertStringToTime(mOriginalClassScheduleListItem.ClassTime)
        Else
            lblOrigTimeVal.Text = mOriginalClassScheduleListItem.ClassTime
        End If

        lblOrigResourceVal.Text = mOriginalClassScheduleListItem.ResourceName
        lblOrigLanguageVal.Text = mOriginalClassScheduleListItem.Language
        ' The frequency lookup below matches on SelectedValue, so it shows the member that this
        ' text assignment leaves selected.
        cboMember.Text = mOriginalClassScheduleListItem.MemberName

        Dim lMemberListItem As WIC.Participant.MemberListItem
        For Each lMemberListItem In mMemberListItems
            If lMemberListItem.StateWicId = cboMember.SelectedValue Then
                lblIssuanceFrequencyValue.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.IssuanceFrequency, lMemberListItem.IssuanceFrequency, False)
                lblEducationFrequencyValue.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FollowupFrequency, lMemberListItem.FollowupFrequency, False)
                lblEducationMethodValue.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FollowupMethod, lMemberListItem.FollowupMethod, False)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Clears only the six original-class labels. The member frequency and method labels keep their
    ''' values.
    ''' </summary>
    Private Sub ClearOriginalInfo()
        lblOrigClinicValue.Text = ""
        lblOrigTopicVal.Text = ""
        lblOrigDateVal.Text = ""
        lblOrigTimeVal.Text = ""
        lblOrigResourceVal.Text = ""
        lblOrigLanguageVal.Text = ""
    End Sub
    ''' <summary>
    ''' Fetches the active day's classes for the current agency, clinic and household, sorts them by
    ''' their stored ClassTime, turns each ClassTime into a "start - end" range, and rebuilds the
    ''' grid.
    ''' </summary>
    Private Sub RefreshClassGrid()
        Dim lClassScheduleListItem As WIC.Calendar.ClassScheduleListItem

        Try
            mClassScheduleListItems = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetClassSchedules(mCurrentAgencyId, mCurrentClinicId, HouseholdId, umvGroupClass.CalendarInfo.ActiveDay.Date)

            If Not mClassScheduleListItems Is Nothing Then
                If mClassScheduleListItems.Count > 0 Then
                    mClassScheduleListItems.Sort(ClassTimeColumnName, SortDirection.Ascending)
                End If
            End If

            For Each lClassScheduleListItem In mClassScheduleListItems

                ' In a US culture, a class starting at 9:30 AM with Duration 60 gets "9:30 AM -
                ' 10:30 AM". Each refresh fetches a new list, so an item is never formatted twice.
                lClassScheduleListItem.ClassTime = WIC.Common.Utilities.ConvertStringToTime(lClassScheduleListItem.ClassTime) + " - " + CDate(WIC.Common.Utilities.ConvertStringToTime(lClassScheduleListItem.ClassTime)).AddMinutes(lClassScheduleListItem.Duration).ToShortTimeString

            Next


            ClearDataGrid()

            AddAppointments()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Opens frmConfirmClassEnrollment for the chosen class and member. After OK it records whether
    ''' the Participant's member was enrolled, updates the original item in Reschedule mode, and
    ''' refreshes the grid. After cancel it restores the class's range text.
    ''' </summary>
    Private Sub ScheduleEnrollment()
        Dim lfrmConfirmClassEnrollment As frmConfirmClassEnrollment
        Dim lOrigClassTime As String

        lfrmConfirmClassEnrollment = New frmConfirmClassEnrollment
        Try
            With lfrmConfirmClassEnrollment
                mClassScheduleListItem.MemberName = cboMember.Text

                lOrigClassTime = mClassScheduleListItem.ClassTime
                ' Passes only the start time. In "9:30 AM - 10:30 AM" the hyphen is at index 8,
                ' and Substring(0, 7) gives "9:30 AM", which drops the space before the hyphen.
                If mClassScheduleListItem.ClassTime.IndexOf("-") <> -1 Then
                    mClassScheduleListItem.ClassTime = mClassScheduleListItem.ClassTime.Substring(0, mClassScheduleListItem.ClassTime.IndexOf("-") - 1)
                Else
                    mClassScheduleListItem.ClassTime = mClassScheduleListItem.ClassTime
                End If

                .NewClassScheduleListItem = mClassScheduleListItem
                .NewClinicName = cboClinic.Text
                .StateWicId = cboMember.SelectedValue.ToString()
                .HouseholdId = HouseholdId

                .Mode = mMode

                If mMode = FormModeEnum.Reschedule Then
                    .OrigClassScheduleListItem = mOriginalClassScheduleListItem
                    .OrigClinicName = lblOrigClinicValue.Text
                End If


                If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    ' Both StateWicIds are converted to Long before comparing. Once the flag is
                    ' True it is never recomputed, so a later enrollment of another member cannot
                    ' clear it.
                    If Not Me.Participant Is Nothing AndAlso Not mGivenMemberHadAppoinmentScheduled Then
                        mGivenMemberHadAppoinmentScheduled = (CType(Me.Participant.StateWicId, Long) = CType(.StateWicId, Long))
                    End If
                    'if the mode is reschedule
                    If Me.Mode = FormModeEnum.Reschedule Then
                        'set the original classschedule item to the new one since rescheduling didn't close the form like when you first enroll
                        mOriginalClassScheduleListItem = .NewClassScheduleListItem
                        'refresh the original enrollment information groupbox
                        SetOrigEnrollmentInfo()
                    End If
                    ' The refresh reloads the class list from the service, which also replaces the
                    ' item whose ClassTime was cut to the start time above.
                    RefreshClassGrid()
                Else
                    ' After cancel, the "start - end" text is put back because the grid still
                    ' shows this same item.
                    mClassScheduleListItem.ClassTime = lOrigClassTime
                End If
            End With
        Catch ex As Exception
            Throw ex
        Finally
            lfrmConfirmClassEnrollment.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the title, loads the combos, and fills the preselected member's labels. It selects
    ''' the current month and year, loads schedule masters, appointment masters, fully booked dates
    ''' and today's classes, and builds the grid. It then picks the clinic, marks loading as
    ''' finished, and colours the calendar. It is public but is called from the Load handler.
    ''' </summary>
    Public Sub Initialize()
        Dim lResourceManager As New ResourceManager
        Dim lsb As New System.Text.StringBuilder
        Dim ldtMinDate As Date
        Dim ldtMaxDate As Date

        Try
            With lsb
                .Append(FormTitle)
                .Append(" ")
                .Append("(")
                .Append(HouseholdId)
                .Append(")")
            End With

            If Mode <> FormModeEnum.Reschedule Then
                Me.Text = lsb.ToString
            Else
                Me.Text = lsb.ToString.Replace("Schedule", Reschedule)
            End If
            ' The year goes first so that the month handler attached at the end of LoadMonth finds
            ' both combos filled.
            LoadYear()
            LoadMonth()
            LoadClinic()
            LoadMember()

            ' LoadMember chose the member while its change handler was detached, so the frequency,
            ' education-frequency and method labels are filled here.
            Dim lMemberListItem As WIC.Participant.MemberListItem
            For Each lMemberListItem In mMemberListItems
                If lMemberListItem.StateWicId = cboMember.SelectedValue Then
                    lblIssuanceFrequencyValue.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.IssuanceFrequency, lMemberListItem.IssuanceFrequency, False)
                    lblEducationFrequencyValue.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FollowupFrequency, lMemberListItem.FollowupFrequency, False)
                    lblEducationMethodValue.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FollowupMethod, lMemberListItem.FollowupMethod, False)
                End If
            Next

            cboYear.Text = Date.Today.Year.ToString
            ' This can raise the month handler. Because mIsMonthYearLoaded is still False, that
            ' handler only positions the calendar on today.
            cboMonth.SelectedValue = Date.Today.Month.ToString

            mMonthYearValue = cboMonth.SelectedValue + "/" + cboYear.Text


            LoadScheduleMaster()

            ldtMinDate = umvGroupClass.CalendarInfo.MinDate
            ldtMaxDate = umvGroupClass.CalendarInfo.MaxDate

            mAppointmentInfo = New WIC.Calendar.AppointmentInfo
            ' Appointment masters cover the calendar range for this household. Their dates are
            ' then moved to midnight, so IsResourceAssigned can compare them with business dates
            ' by plain equality.
            mAppointmentInfo.AppointmentMasters = WIC.ServiceAgents.Instance.CalendarServicesAgent.getAppointmentMasters(mCurrentAgencyId, mCurrentClinicId, mHouseholdId, ldtMinDate, ldtMaxDate)
            ''to get away from time in dates.
            adjustDatesToZero()
            mDatesBooked = New Hashtable
            mDatesBookedDS = WIC.ServiceAgents.Instance.CalendarServicesAgent.IsDatesFullyBooked(mCurrentAgencyId, mCurrentClinicId, ldtMinDate, ldtMaxDate)

            Dim row As System.Data.DataRow
            ' Only rows not already present are added, so repeated dates in the result do not
            ' raise a duplicate-key error.
            For Each row In mDatesBookedDS.Tables(0).Rows
                If Not mDatesBooked.Contains(row.Item(0)) Then
                    mDatesBooked.Add(row.Item(0), "Y")
                End If
            Next

            ' The first grid shows today's classes. Later refreshes use the calendar's active day.
            mClassScheduleListItems = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetClassSchedules(mCurrentAgencyId, mCurrentClinicId, HouseholdId, System.DateTime.Today)

            If Not mClassScheduleListItems Is Nothing Then
                If mClassScheduleListItems.Count > 0 Then
                    mClassScheduleListItems.Sort(ClassTimeColumnName, SortDirection.Ascending)
                End If
            End If

            Dim lClassScheduleListItem As WIC.Calendar.ClassScheduleListItem
            For Each lClassScheduleListItem In mClassScheduleListItems
                lClassScheduleListItem.ClassTime = WIC.Common.Utilities.ConvertStringToTime(lClassScheduleListItem.ClassTime) + " - " + CDate(WIC.Common.Utilities.ConvertStringToTime(lClassScheduleListItem.ClassTime)).AddMinutes(lClassScheduleListItem.Duration).ToShortTimeString
            Next

            ClearDataGrid()
            AddAppointments()

            mSelectedCalendarDate = umvGroupClass.CalendarInfo.ActiveDay.Date

            ' Setting SelectedValue raises cboClinic_SelectedIndexChanged, which reloads the
            ' schedule and appointment masters and the booked dates for that clinic.
            If mOriginalClassScheduleListItem Is Nothing Then
                cboClinic.SelectedValue = mCurrentClinicId
            Else
                cboClinic.SelectedValue = mOriginalClassScheduleListItem.ClinicId
            End If

            ' Set only after the clinic has been chosen. From now on, month and year changes
            ' reload the calendar and grid instead of only positioning it.
            mIsMonthYearLoaded = True

            ' The first day of the shown month is built as text. Month 4 of year Y gives "4/01/Y",
            ' which CDate parses using the current culture.
            UpdateCalendar(CDate(umvGroupClass.FirstMonth.MonthNumber.ToString + "/01/" + umvGroupClass.FirstMonth.Year.YearNumber.ToString))

        Catch ex As Exception
            Throw ex
        Finally
            lResourceManager = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Moves each date in the business days, business hours, holidays, resource schedules and
    ''' schedule list items to midnight with adjustDateToZero. Any list that is Nothing is skipped.
    ''' </summary>
    Private Sub adjustDatesToZero()
        With Me.mAppointmentInfo
            If Not .AppointmentMasters.BusinessDays Is Nothing Then
                Dim i As Integer
                For i = 0 To .AppointmentMasters.BusinessDays.Count - 1
                    .AppointmentMasters.BusinessDays(i).BusinessDate = adjustDateToZero(.AppointmentMasters.BusinessDays(i).BusinessDate)
                Next
            End If
            If Not .AppointmentMasters.BusinessHours Is Nothing Then
                Dim i As Integer
                For i = 0 To .AppointmentMasters.BusinessHours.Count - 1
                    .AppointmentMasters.BusinessHours(i).BusinessDate = adjustDateToZero(.AppointmentMasters.BusinessHours(i).BusinessDate)
                Next
            End If
            If Not .AppointmentMasters.Holidays Is Nothing Then
                Dim i As Integer
                For i = 0 To .AppointmentMasters.Holidays.Count - 1
                    .AppointmentMasters.Holidays(i).HolidayDate = adjustDateToZero(.AppointmentMasters.Holidays(i).HolidayDate)
                Next
            End If
            If Not .AppointmentMasters.ResourceSchedules Is Nothing Then
                Dim i As Integer
                For i = 0 To .AppointmentMasters.ResourceSchedules.Count - 1
                    .AppointmentMasters.ResourceSchedules(i).AvailabilityDate = adjustDateToZero(.AppointmentMasters.ResourceSchedules(i).AvailabilityDate)
                Next
            End If
            If Not .ScheduleListItems Is Nothing Then
                Dim i As Integer
                For i = 0 To .ScheduleListItems.Count - 1
                    .ScheduleListItems(i).Date = adjustDateToZero(.ScheduleListItems(i).Date)
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Moves a date by whole hours to the nearest midnight by its hour alone, and keeps minutes and
    ''' seconds. 23:00 gains 1 hour and 13:00 gains 11, both giving the next midnight; 05:00 loses 5
    ''' hours and 05:30 becomes 00:30 the same day. Hour 12 goes back 12 hours, and any time in hour
    ''' 0 is unchanged.
    ''' </summary>
    Private Function adjustDateToZero(ByVal dt As Date) As Date
        If dt.Hour <> 0 Then
            Dim hours As Integer
            If dt.Hour > 12 Then
                hours = 24 - dt.Hour
            Else
                hours = 0 - dt.Hour
            End If
            dt = dt.AddHours(hours)
        End If
        Return dt
    End Function
    ''' <summary>
    ''' Collects rules and, in Finally, throws FormVerificationException when there are any; the
    ''' early Returns still pass through Finally. A member must be chosen, a selected class must not
    ''' have started if it is dated today or earlier, and the class must not be full. Unexpected
    ''' exceptions become an error rule carrying their message.
    ''' </summary>
    Private Sub Verify()
        Dim lRules As New Rules
        Dim lIndex As Integer
        Dim lResourceManager As New ResourceManager
        Dim lMaxIndex As Integer
        Dim lPass As Boolean = False

        Try
            lRules.Clear()
            ClearHalo()

            ' Message 10041 has its "{Control Label}" placeholder replaced with "Member".
            If cboMember.SelectedIndex = -1 Then
                lRules.Add(Rule.LevelTypeEnum.Error, lResourceManager.GetString(10041).Replace("{Control Label}", "Member"), "", "Member")
                Return
            End If

            If mClassScheduleListItems.Count > 0 Then
                lPass = False

                lMaxIndex = mClassScheduleListItems.Count - 1
                For lIndex = 0 To lMaxIndex
                    If dgAppointments.IsSelected(lIndex) Then
                        mClassScheduleListItem = CType(dgAppointments.DataSource, WIC.Calendar.ClassScheduleListItems).Item(lIndex)
                        ' Classes dated after today pass without a time check. For today or
                        ' earlier, only the time of day is compared, because CDate of a bare time
                        ' string and of Now.ToShortTimeString both give times on the same base
                        ' date.
                        If mClassScheduleListItem.ClassDate <= System.DateTime.Today Then
                            'check time
                            If mClassScheduleListItem.ClassTime.IndexOf("-") <> -1 Then
                                ' A class whose start time has been reached counts as finished. At
                                ' 9:30 or later, "9:30 AM - 10:30 AM" is rejected, and at 9:00 it
                                ' goes on to the end-time check.
                                If CDate(mClassScheduleListItem.ClassTime.Substring(0, mClassScheduleListItem.ClassTime.IndexOf("-") - 1)) <= CDate(Now.ToShortTimeString) Then
                                    lRules.Add(Rule.LevelTypeEnum.Error, "Cannot schedule a participant into a class that had already finished", "", "Appointments")
                                    Return
                                Else
                                    ' Splitting on '-' gives "9:30 AM " and " 10:30 AM". CDate
                                    ' accepts the surrounding spaces.
                                    Dim lParseString() As String = mClassScheduleListItem.ClassTime.Split("-"c)

                                    If CDate(lParseString(1)) < CDate(Now.ToShortTimeString) Then
                                        lRules.Add(Rule.LevelTypeEnum.Error, "Cannot schedule a participant into a class that had already finished", "", "Appointments")
                                        Return
                                    Else
                                        lPass = True
                                        Exit For
                                    End If
                                End If
                            ElseIf CDate(mClassScheduleListItem.ClassTime) <= CDate(Now.ToShortTimeString) Then
                                lRules.Add(Rule.LevelTypeEnum.Error, "Cannot schedule a participant into a class that had already finished", "", "Appointments")
                                Return
                            Else
                                lPass = True
                                Exit For
                            End If
                        Else
                            lPass = True
                            Exit For
                        End If
                    End If
                Next
            End If

            ' No selected row, or no classes at all, leaves lPass False and produces message
            ' 10205.
            If Not lPass Then
                lRules.Add(Rule.LevelTypeEnum.Error, lResourceManager.GetString(10205), "", "Appointments")
                Return
            End If

            If dgAppointments.VisibleRowCount > 0 Then
                ' Columns 1 and 2 are Seats and Enrolled in the style's column order, so equal
                ' values, for example 12 and 12, mean the class is full.
                If dgAppointments.Item(dgAppointments.CurrentCell.RowNumber, 1) = dgAppointments.Item(dgAppointments.CurrentCell.RowNumber, 2) Then
                    lRules.Add(Rule.LevelTypeEnum.Error, lResourceManager.GetString(10206), "", "Appointments")
                End If
            End If

        Catch ex As Exception
            lRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If lRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(lRules)
            End If

            lResourceManager = Nothing
            lRules = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Takes the class at the grid's current row, runs Verify, and checks the household's
    ''' appointments for one belonging to the chosen member on the active day that overlaps the
    ''' class. A clash with a group class blocks the enrollment, a clash with another kind of
    ''' appointment asks the user, and with no clash the confirmation dialog opens.
    ''' </summary>
    Private Sub ProcessEnrollMent()
        Dim lNewClassTime As String
        Dim lBooked As Boolean = False
        Dim lParticipentScheduleListItem As New WIC.Calendar.ParticipantScheduleListItem
        Dim lParticipentScheduleListItems As WIC.Calendar.ParticipantScheduleListItems
        Dim lParticipentScheduleListItemTime As Date
        Dim lClassTime As Date
        Dim lClassEndTime As Date
        Dim lTime As String
        Dim lResourceManager As New ResourceManager
        Dim lParticipantName As String
        Try
            If mClassScheduleListItems.Count > 0 Then
                ' An empty class list leaves mClassScheduleListItem unchanged, and Verify then
                ' fails with message 10205.
                mClassScheduleListItem = mClassScheduleListItems.Item(dgAppointments.CurrentRowIndex)
            End If

            ' Verify throws FormVerificationException, which leaves this method through the Catch
            ' and reaches the click handler's HandleException.
            Verify()

            lParticipentScheduleListItems = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetParticipantAppointmentSchedule(mHouseholdId, String.Empty)

            Dim lParticipantScheduleListItem As WIC.Calendar.ParticipantScheduleListItem
            For Each lParticipantScheduleListItem In lParticipentScheduleListItems
                If lParticipantScheduleListItem.StateWicId = CStr(cboMember.SelectedValue).Trim() And lParticipantScheduleListItem.ScheduleDate = umvGroupClass.CalendarInfo.ActiveDay.Date Then
                    'bug 1491 need to strip out the after and before times of the class time in order to just compare start times
                    lTime = WIC.Common.Utilities.ConvertTimeToString(CDate(mClassScheduleListItem.ClassTime.Substring(0, mClassScheduleListItem.ClassTime.IndexOf("-") - 1)))
                    lNewClassTime = WIC.Common.Utilities.ConvertTimeToString(CDate(WIC.Common.Utilities.ConvertStringToTime(lTime)).AddMinutes(mClassScheduleListItem.Duration))
                    lParticipentScheduleListItemTime = CDate(WIC.Common.Utilities.ConvertStringToTime(lParticipantScheduleListItem.ScheduleTime))
                    lClassTime = CDate(WIC.Common.Utilities.ConvertStringToTime(lTime.Substring(0, 4)))
                    lClassEndTime = CDate(WIC.Common.Utilities.ConvertStringToTime(lNewClassTime.Substring(0, 4)))
                    ' The three tests flag an appointment that covers the class start, covers the
                    ' class end, or lies wholly inside the class. For a 9:30–10:30 class, 9:00 for
                    ' 45 minutes matches the first test, 10:00 for 15 matches the third, and 8:00
                    ' for 30 matches none. One starting exactly at 10:30 matches the second test.
                    If lParticipentScheduleListItemTime <= lClassTime And lParticipentScheduleListItemTime.AddMinutes(lParticipantScheduleListItem.Duration) > lClassTime Then
                        lParticipentScheduleListItem = lParticipantScheduleListItem
                        lBooked = True
                        Exit For
                    ElseIf lParticipentScheduleListItemTime <= lClassEndTime And lParticipentScheduleListItemTime.AddMinutes(lParticipantScheduleListItem.Duration) > lClassEndTime Then
                        lParticipentScheduleListItem = lParticipantScheduleListItem
                        lBooked = True
                        Exit For
                    ElseIf lParticipentScheduleListItemTime >= lClassTime And lParticipentScheduleListItemTime.AddMinutes(lParticipantScheduleListItem.Duration) <= lClassEndTime Then
                        lParticipentScheduleListItem = lParticipantScheduleListItem
                        lBooked = True
                        Exit For

                    End If
                End If
            Next

            If lBooked Then
                ' From the member label "StateWicId - Name", this keeps the text after the first
                ' hyphen, including its leading space.
                lParticipantName = cboMember.Text.Substring(cboMember.Text.IndexOf("-") + 1)
                ' A non-empty GroupTopic marks the clashing appointment as a group class. Message
                ' 10582 is used when the chosen class is the original class itself, and message
                ' 10282 otherwise.
                If lParticipentScheduleListItem.GroupTopic.Length > 0 Then
                    If Not IsNothing(mOriginalClassScheduleListItem) AndAlso mClassScheduleListItem.ClassScheduleId = mOriginalClassScheduleListItem.ClassScheduleId Then
                        MsgBox(lResourceManager.GetString(10582), MsgBoxStyle.OkOnly, Me.Text)
                    Else
                        ' The <Time> placeholder receives the full "start - end" range text, and
                        ' <Date> receives the active day as MM/dd/yyyy.
                        MsgBox(lResourceManager.GetString(10282).Replace("<Member>", lParticipantName).Replace("<Time>", mClassScheduleListItem.ClassTime).Replace("<Date>", Format(umvGroupClass.CalendarInfo.ActiveDay.Date, "MM/dd/yyyy")), MsgBoxStyle.OkOnly, Me.Text)
                    End If
                    Return
                Else
                    ' A clash with a non-group appointment asks a Yes/No question that defaults to
                    ' No. Only Yes continues to ScheduleEnrollment.
                    If MsgBox(lResourceManager.GetString(10283).Replace("<Member>", lParticipantName).Replace("<Time>", mClassScheduleListItem.ClassTime).Replace("<Date>", Format(umvGroupClass.CalendarInfo.ActiveDay.Date, "MM/dd/yyyy")), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                        ScheduleEnrollment()
                        Return
                    Else
                        Return
                    End If
                End If
            End If
            ScheduleEnrollment()
        Catch ex As Exception
            Throw ex
        Finally
            lParticipentScheduleListItem = Nothing
            lParticipentScheduleListItems = Nothing
            lResourceManager = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' If the month is in range, a calendar-started change first syncs the month and year combos.
    ''' When the month holds mSelectedCalendarDate, that day is shown and the grid refilled.
    ''' Otherwise the month's first day is shown and the grid cleared, with mLoadGrid recording
    ''' which case applied.
    ''' </summary>
    Private Sub ReLoadCalendarAndGrid(ByVal newMonth As Integer, ByVal newYear As Integer)
        Try
            If IsSelectedMonthYearInValidRange(newMonth, newYear) Then
                If mInvokedBy = "Calendar" Then
                    SetMonthYearValues(newMonth, newYear)
                End If

                If Month(mSelectedCalendarDate).Equals(newMonth) And Year(mSelectedCalendarDate).Equals(newYear) Then
                    SetMonthCalendar(mSelectedCalendarDate)
                    mLoadGrid = True
                    RefreshClassGrid()
                Else
                    SetMonthCalendar(GetSelectedStartDate(newMonth, newYear))
                    mLoadGrid = False
                    ClearDataGrid()
                End If
            Else
                ' Shown when IsSelectedMonthYearInValidRange returns False. The calendar and grid
                ' are left as they were.
                MsgBox("The appointment date cannot be before the current date or after " + umvGroupClass.CalendarInfo.MaxDate.ToShortDateString + ".  Please select a valid date to refresh the calendar.", MsgBoxStyle.Information, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Checks the requested month against the calendar's MinDate and MaxDate years. In MinDate's
    ''' year, a month before MinDate's month is rejected: with MinDate in month 6, month 5 gives
    ''' False and month 7 gives True. A year equal to neither bound reaches End Function and returns
    ''' False, the Boolean default, and so does any caught exception.
    ''' </summary>
    Private Function IsSelectedMonthYearInValidRange(ByVal SelMonth As Integer, ByVal SelYear As Integer) As Boolean
        Try
            Dim ldtMinDate As Date = umvGroupClass.CalendarInfo.MinDate
            Dim ldtMaxDate As Date = umvGroupClass.CalendarInfo.MaxDate
            Dim lminMonth As Integer = Month(ldtMinDate)
            Dim lminYear As Integer = Year(ldtMinDate)
            Dim lMaxMonth As Integer = Month(ldtMaxDate)
            Dim lMaxYear As Integer = Year(ldtMaxDate)

            If SelYear = lminYear Then
                If SelMonth < lminMonth Then ' If selected month is less than MinDate's month
                    Return False
                Else
                    Return True
                End If
            ElseIf SelYear = lMaxYear Then
                If SelMonth > lminMonth Then ' If selected month is more than MaxDate's month
                    Return False
                Else
                    Return True
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Function
    ''' <summary>
    ''' Sets the combos to match the calendar. The combo handlers this raises see mInvokedBy =
    ''' "Calendar" and do not reload anything.
    ''' </summary>
    Private Sub SetMonthYearValues(ByVal newMonth As Integer, ByVal newYear As Integer)
        Try
            Me.Cursor = Cursors.WaitCursor
            With cboMonth
                .SelectedValue = newMonth.ToString
            End With
            cboYear.Text = newYear.ToString
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Passes a yyyyMM string to GetMonthStartDate. Month 3 is padded to "03" and appended to the
    ''' year. If the conversion throws, the default Date is returned after the error is handled.
    ''' </summary>
    Private Function GetSelectedStartDate(ByVal newMonth As Integer, ByVal newYear As Integer) As Date
        Dim lSelectedStartDate As Date
        Try
            lSelectedStartDate = WIC.Common.Utilities.GetMonthStartDate(newYear & CStr(newMonth).PadLeft(2, "0"c))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
        Return lSelectedStartDate
    End Function
    ''' <summary>
    ''' Returns True when any resource schedule's AvailabilityDate equals CheckDate exactly. It
    ''' returns False when there are no masters or CheckDate is the default Date. Exact equality
    ''' relies on adjustDatesToZero having moved the dates to midnight.
    ''' </summary>
    Private Function IsResourceAssigned(ByRef AppointmentMasters As WIC.Calendar.AppointmentMasters, ByVal CheckDate As Date) As Boolean
        Dim lbIsResourceAssigned As Boolean = False
        If AppointmentMasters Is Nothing Or CheckDate = Nothing Then Return lbIsResourceAssigned

        With AppointmentMasters
            Dim lResourceSchedule As WIC.Calendar.ResourceSchedule
            For Each lResourceSchedule In .ResourceSchedules
                If lResourceSchedule.AvailabilityDate = CheckDate Then
                    Return True
                End If
            Next
        End With
        Return lbIsResourceAssigned
    End Function

#Region " Event Handlers"

    ''' <summary>
    ''' Sets the help file and topic for the mode and runs Initialize. In Reschedule mode it also
    ''' shows the original enrollment and moves the calendar's active and selected day to the
    ''' original class date. In any mode it updates the Notes button and the menu captions.
    ''' </summary>
    Private Sub frmScheduleGroupClass_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Dim lResourceManager As New ResourceManager
        ' The compiled help file is found relative to the application's base directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & "..\help\Clinic.chm"

        If Mode = FormModeEnum.Schedule Then
            HelpProvider1.SetHelpKeyword(Me, "Clinic/Schedule_Group_Education_Class_for_Household_SCREEN.htm")

        ElseIf Mode = FormModeEnum.Reschedule Then
            HelpProvider1.SetHelpKeyword(Me, "Clinic/Reschedule_Group_Education_Class_for_Household_SCREEN.htm")
        End If

        Icon = lResourceManager.GetIcon(4039)

        Try
            Initialize()

            If Mode = FormModeEnum.Reschedule Then

                grpOrigEnrollmentInfo.Visible = True
                SetOrigEnrollmentInfo()
                btnPrevSchClass.Visible = True
                ' Recorded once here, so later member changes search the original class date even
                ' after the original item has been replaced.
                mFirstClassDay = mOriginalClassScheduleListItem.ClassDate
                Dim lDay As Day = CType(umvGroupClass.CalendarInfo.GetDay(mOriginalClassScheduleListItem.ClassDate, True), Day)
                umvGroupClass.CalendarInfo.ActiveDay = lDay
                umvGroupClass.CalendarInfo.GetDay(mOriginalClassScheduleListItem.ClassDate, True).Selected = True
                ' Today was marked selected during Initialize, so it is cleared to leave only the
                ' original class date highlighted.
                umvGroupClass.CalendarInfo.GetDay(Today.Date, True).Selected = False
            Else
                btnPrevSchClass.Visible = False
                umvGroupClass.CalendarInfo.GetDay(Today.Date, True).Selected = True
            End If

            ' EnableNotes decides whether the button stays disabled, using the active day just
            ' set.
            btnNotes.Enabled = False
            EnableNotes()

            ' With an original enrollment present the captions say Reschedule, and the Change
            ' Member menu item is disabled.
            If Not mOriginalClassScheduleListItem Is Nothing Then
                mnuSchedule.Text = "Re&schedule"
                mnuScheduleEnrollment.Text = "Re&schedule Enrollment"
                mnuChangeMember.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Fills the frequency labels for the picked member. In Reschedule mode it also looks among the
    ''' classes on mFirstClassDay at the original item's agency, clinic and household for an
    ''' enrollment by that member. OK is enabled only if one is found, and that enrollment becomes
    ''' the new original item.
    ''' </summary>
    Private Sub cboMember_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMember.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor

        Try
            If cboMember.SelectedIndex <> -1 Then

                Dim lMemberListItem As WIC.Participant.MemberListItem
                For Each lMemberListItem In mMemberListItems
                    If lMemberListItem.StateWicId = cboMember.SelectedValue Then
                        lblIssuanceFrequencyValue.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.IssuanceFrequency, lMemberListItem.IssuanceFrequency, False)
                        lblEducationFrequencyValue.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FollowupFrequency, lMemberListItem.FollowupFrequency, False)
                        lblEducationMethodValue.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FollowupMethod, lMemberListItem.FollowupMethod, False)
                    End If
                Next
                If Mode = FormModeEnum.Reschedule Then


                    Dim lFound As Boolean = False

                    ' The search uses the original item's agency, clinic and household, not the
                    ' current clinic combo.
                    Dim lClassScheduleListItems As WIC.Calendar.ClassScheduleListItems = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetClassSchedules(mOriginalClassScheduleListItem.AgencyId, mOriginalClassScheduleListItem.ClinicId, mOriginalClassScheduleListItem.HouseholdId, mFirstClassDay)

                    If Not lClassScheduleListItems Is Nothing Then
                        Dim tmpclassScheduleListItem As WIC.Calendar.ClassScheduleListItem
                        For Each tmpclassScheduleListItem In lClassScheduleListItems
                            If tmpclassScheduleListItem.StateWicId = cboMember.SelectedValue Then
                                mOriginalClassScheduleListItem = tmpclassScheduleListItem
                                lFound = True
                                Exit For
                            End If
                        Next
                    End If

                    btnOK.Enabled = lFound

                    If lFound Then
                        SetOrigEnrollmentInfo()
                    Else
                        ClearOriginalInfo()
                        MessageBox.Show("Could not locate a Scheduled Class for the Member chosen.", "Reschedule Group Education Class")
                    End If
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Claims mInvokedBy as "Date" when idle. Only a combo-started change reloads the calendar and
    ''' grid and recolours the 1st of the chosen month; before loading has finished it only shows
    ''' today. EnableNotes runs in every case.
    ''' </summary>
    Private Sub cboMonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMonth.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            If mInvokedBy = "" Then mInvokedBy = "Date"

            If mInvokedBy = "Date" Then
                If mIsMonthYearLoaded Then
                    mMonthYearValue = cboMonth.SelectedValue + "/" + cboYear.Text
                    ReLoadCalendarAndGrid(CInt(cboMonth.SelectedValue), CInt(cboYear.Text))
                    ' Recolours the window around the 1st of the chosen month, for example
                    ' "3/01/Y" for month 3.
                    UpdateCalendar(CDate(cboMonth.SelectedValue & "/" & "01/" & cboYear.Text))
                Else
                    SetMonthCalendar(Now.Date)
                End If
            End If


            EnableNotes()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Releases mInvokedBy only if this handler claimed it, so a change started by the
            ' calendar keeps its claim.
            If mInvokedBy = "Date" Then mInvokedBy = ""
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            RefreshClassGrid()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Opens the notes dialog for the business day whose date matches the active day, ignoring the
    ''' time of day. EnableNotes enables this button only when such a day with note text exists.
    ''' </summary>
    Private Sub btnNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNotes.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim lBusinessDay As WIC.Calendar.BusinessDay = Nothing
            If mBusinessDays.Count > 0 Then
                For Each lBusinessDay In mBusinessDays
                    If DateDiff(DateInterval.Day, lBusinessDay.BusinessDate, Me.umvGroupClass.CalendarInfo.ActiveDay.Date) = 0 Then Exit For
                Next
                Dim lfrmNGFD As New frmNotesForTheDay
                lfrmNGFD.BusinessDay = lBusinessDay
                lfrmNGFD.ShowDialog()
                lfrmNGFD.Dispose()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Any verification or service failure from ProcessEnrollMent is shown through HandleException
    ''' and leaves the form open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ProcessEnrollMent()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user pick a previously scheduled class for the household. The choice becomes the
    ''' original enrollment, and its clinic, agency and household replace the form's current ones
    ''' for later service calls. The calendar then moves to its date and the grid and original
    ''' labels are refreshed.
    ''' </summary>
    Private Sub btnPrevSchClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevSchClass.Click
        Me.Cursor = Cursors.WaitCursor
        Dim lfrmPrevClasses As New frmPrevClasses
        Dim loAppMgr As New WIC.Shared.Security.ApplicationManager
        Dim lDay As Day
        Try
            With lfrmPrevClasses
                .AgencyId = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
                .ClinicId = cboClinic.SelectedValue.ToString.Trim()
                .HouseholdId = HouseholdId
                .ClassDate = umvGroupClass.CalendarInfo.ActiveDay.Date
                .ShowDialog()
            End With

            If lfrmPrevClasses.DialogResult = System.Windows.Forms.DialogResult.OK Then
                If Not lfrmPrevClasses.PrevScheduledClassItem Is Nothing Then
                    ' Assigning through the property also updates the field that the lines below
                    ' read.
                    OriginalClassScheduleListItem = lfrmPrevClasses.PrevScheduledClassItem
                    mCurrentClinicId = OriginalClassScheduleListItem.ClinicId
                    mCurrentAgencyId = OriginalClassScheduleListItem.AgencyId
                    mHouseholdId = OriginalClassScheduleListItem.HouseholdId
                    lDay = CType(umvGroupClass.CalendarInfo.GetDay(mOriginalClassScheduleListItem.ClassDate, True), Day)
                    umvGroupClass.CalendarInfo.ActiveDay = lDay
                    umvGroupClass.CalendarInfo.GetDay(mOriginalClassScheduleListItem.ClassDate, True).Selected = True
                    umvGroupClass.CalendarInfo.GetDay(Today.Date, True).Selected = False
                    RefreshClassGrid()
                    SetOrigEnrollmentInfo()
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            loAppMgr = Nothing
            lfrmPrevClasses.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' The Change Clinic, Change Date and Change Member menu items only move focus to their combo.
    ''' The actual change then runs through that combo's own handler.
    ''' </summary>
    Private Sub mnuChangeClinic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuChangeClinic.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            cboClinic.Focus()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub mnuChangeDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChangeDate.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            cboMonth.Focus()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub mnuChangeMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChangeMember.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            cboMember.Focus()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub mnuRefreshClassGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRefreshClassGrid.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            RefreshClassGrid()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Does the same as the OK button.
    ''' </summary>
    Private Sub mnuScheduleEnrollment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuScheduleEnrollment.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ProcessEnrollMent()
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
    ''' Follows the same mInvokedBy protocol as the month handler, but does not call EnableNotes.
    ''' </summary>
    Private Sub cboYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYear.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            If mInvokedBy = "" Then mInvokedBy = "Date"

            If mInvokedBy = "Date" Then
                If mIsMonthYearLoaded Then
                    mMonthYearValue = cboMonth.SelectedValue + "/" + cboYear.Text
                    ReLoadCalendarAndGrid(CInt(cboMonth.SelectedValue), CInt(cboYear.Text))
                    UpdateCalendar(CDate(cboMonth.SelectedValue & "/" & "01/" & cboYear.Text))
                Else
                    SetMonthCalendar(Now.Date)
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If mInvokedBy = "Date" Then mInvokedBy = ""
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Claims mInvokedBy as "Calendar" when idle. For an in-range day it syncs the combos, then
    ''' either just refreshes the grid for a non-business or past day, or records the day, refreshes
    ''' the grid when allowed, and sets the Notes button. An out-of-range day shows a message and
    ''' repositions the calendar.
    ''' </summary>
    Private Sub uciUltraCalendarInfo_AfterActiveDayChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AfterActiveDayChangedEventArgs) Handles uciUltraCalendarInfo.AfterActiveDayChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            If mInvokedBy = "" Then
                mInvokedBy = "Calendar"
            End If

            If IsSelectedMonthYearInValidRange(DateAndTime.Month(uciUltraCalendarInfo.ActiveDay.Date), DateAndTime.Year(uciUltraCalendarInfo.ActiveDay.Date)) Then
                Dim ldtSelectedDate As Date = uciUltraCalendarInfo.ActiveDay.Date
                If mInvokedBy = "Calendar" Then
                    SetMonthYearValues(Month(ldtSelectedDate), Year(ldtSelectedDate))
                End If

                btnNotes.Enabled = False

                Dim lFilters As New Filters
                uciUltraCalendarInfo.AllowAllDayEvents = True
                lFilters.Add(New Filter("BusinessDate", OperatorType.Equal, umvGroupClass.CalendarInfo.ActiveDay.Date), ComparerType.And)

                Dim lBusinessDays As WIC.Calendar.BusinessDays
                lBusinessDays = CType(mBusinessDays.Search(lFilters), WIC.Calendar.BusinessDays)

                ' Exit Sub inside Try still runs Finally, so mInvokedBy is released.
                If lBusinessDays.Count = 0 Then
                    RefreshClassGrid()
                    Exit Sub
                ElseIf e.Day.Date < DateAndTime.Now.Date Then
                    RefreshClassGrid()
                    Exit Sub
                Else

                    ' Only a day picked on the calendar becomes mSelectedCalendarDate. Days
                    ' reached through the month or year combos do not replace it.
                    If mInvokedBy = "Calendar" Then
                        mSelectedCalendarDate = umvGroupClass.CalendarInfo.ActiveDay.Date
                    End If

                    ' A combo-started change refreshes the grid only when ReLoadCalendarAndGrid
                    ' found the selected day in the shown month.
                    If mInvokedBy = "Calendar" Or (mInvokedBy = "Date" And mLoadGrid = True) Then
                        RefreshClassGrid()
                    End If

                    If mBusinessDays.Count > 0 Then
                        If mBusinessDays.Contains(lFilters) Then
                            If CType(mBusinessDays.Search(lFilters), WIC.Calendar.BusinessDays)(0).NoteText.ToString.Trim <> String.Empty Then
                                btnNotes.Enabled = True
                            End If
                        End If
                    Else
                        btnNotes.Enabled = False
                    End If
                End If
                lFilters = Nothing
            Else
                'before min date and within max date
                MsgBox("The appointment date cannot be before the current date.", MsgBoxStyle.Information, Me.Text)
                SetMonthCalendar(uciUltraCalendarInfo.ActiveDay.Date)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If mInvokedBy = "Calendar" Then
                mInvokedBy = ""
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Disables the Notes button, then enables it only when a business day whose BusinessDate
    ''' equals the active day exactly has non-empty note text.
    ''' </summary>
    Public Sub EnableNotes()
        Dim lFilters As New Filters
        btnNotes.Enabled = False
        lFilters.Add(New Filter("BusinessDate", OperatorType.Equal, umvGroupClass.CalendarInfo.ActiveDay.Date), ComparerType.And)
        If mBusinessDays.Count > 0 Then
            If CType(mBusinessDays.Contains(lFilters), Boolean) Then
                If CType(mBusinessDays.Search(lFilters), WIC.Calendar.BusinessDays)(0).NoteText.ToString.Trim <> String.Empty Then
                    btnNotes.Enabled = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Makes the picked clinic current and reloads the schedule masters, appointment masters and
    ''' fully booked dates for it. It then recolours the shown month and updates the Notes button.
    ''' The grid is not refreshed here.
    ''' </summary>
    Private Sub cboClinic_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClinic.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor

        Try
            If cboClinic.SelectedIndex <> -1 Then
                mCurrentClinicId = cboClinic.SelectedValue
                LoadScheduleMaster()
                uclUltraCalendarLook.DaysOfYearLook.Reset()
                LoadAppointmentMasters()

                mDatesBooked = New Hashtable
                mDatesBookedDS = WIC.ServiceAgents.Instance.CalendarServicesAgent.IsDatesFullyBooked(mCurrentAgencyId, mCurrentClinicId, umvGroupClass.CalendarInfo.MinDate, umvGroupClass.CalendarInfo.MaxDate)

                Dim row As System.Data.DataRow
                For Each row In mDatesBookedDS.Tables(0).Rows
                    If Not mDatesBooked.Contains(row.Item(0)) Then
                        mDatesBooked.Add(row.Item(0), "Y")
                    End If
                Next
                UpdateCalendar(CDate(umvGroupClass.FirstMonth.MonthNumber.ToString + "/01/" + umvGroupClass.FirstMonth.Year.YearNumber.ToString))
                EnableNotes()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Recolours business days and holidays from 15 days before pStartDate to 45 days after it;
    ''' starting from the 1st of a month, that covers the month and the days around it. Booked days
    ''' are turquoise, days with a resource schedule are yellow, and other business days are white.
    ''' Holidays are painted red last, so red wins.
    ''' </summary>
    Private Sub UpdateCalendar(ByVal pStartDate As Date)
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lStartDate As Date
            Dim lEndDate As Date
            Dim lBusinessDay As WIC.Calendar.BusinessDay
            Dim lHoliday As WIC.Calendar.Holiday
            lStartDate = pStartDate
            lStartDate = lStartDate.AddDays(-15)

            lEndDate = lStartDate.AddDays(60)

            ' Resetting first removes colours left from an earlier clinic or month.
            uclUltraCalendarLook.DaysOfYearLook.Reset()

            For Each lBusinessDay In mBusinessDays
                If lBusinessDay.BusinessDate >= lStartDate And lBusinessDay.BusinessDate <= lEndDate Then
                    ' The lookup matches only when a key from the fully booked query equals the
                    ' business date exactly.
                    If mDatesBooked.Contains(lBusinessDay.BusinessDate) Then
                        uclUltraCalendarLook.DaysOfYearLook.Item(lBusinessDay.BusinessDate).Appearance.BackColor = System.Drawing.Color.Turquoise
                    ElseIf IsResourceAssigned(mAppointmentInfo.AppointmentMasters, lBusinessDay.BusinessDate) Then
                        uclUltraCalendarLook.DaysOfYearLook.Item(lBusinessDay.BusinessDate).Appearance.BackColor = System.Drawing.Color.Yellow
                    Else
                        uclUltraCalendarLook.DaysOfYearLook.Item(lBusinessDay.BusinessDate).Appearance.BackColor = System.Drawing.Color.White
                    End If
                End If
            Next
            For Each lHoliday In mHolidays
                If lHoliday.HolidayDate >= lStartDate And lHoliday.HolidayDate <= lEndDate Then
                    uclUltraCalendarLook.DaysOfYearLook.Item(lHoliday.HolidayDate).Appearance.BackColor = System.Drawing.Color.Red
                End If
            Next
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Replaces mAppointmentInfo with appointment masters for the current agency, clinic and
    ''' household over the calendar's range. Errors are shown here and not passed to the caller.
    ''' </summary>
    Private Sub LoadAppointmentMasters()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ldtMinDate As Date
            Dim ldtMaxDate As Date

            ldtMinDate = umvGroupClass.CalendarInfo.MinDate
            ldtMaxDate = umvGroupClass.CalendarInfo.MaxDate
            mAppointmentInfo = New WIC.Calendar.AppointmentInfo
            mAppointmentInfo.AppointmentMasters = WIC.ServiceAgents.Instance.CalendarServicesAgent.getAppointmentMasters(mCurrentAgencyId, mCurrentClinicId, mHouseholdId, ldtMinDate, ldtMaxDate)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Shows the month after mSelectedCalendarDate's month. mSelectedCalendarDate itself is not
    ''' changed here.
    ''' </summary>
    Private Sub btnRightArrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try
            SetMonthCalendar(mSelectedCalendarDate.AddMonths(1), "Right")
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Shows the month before mSelectedCalendarDate's month. mSelectedCalendarDate itself is not
    ''' changed here.
    ''' </summary>
    Private Sub btnLeftArrrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try
            SetMonthCalendar(mSelectedCalendarDate.AddMonths(-1), "Left")
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Claims mInvokedBy as "Calendar" when idle, recolours around the first shown month, and
    ''' reloads for that month. Because the claim is "Calendar", ReLoadCalendarAndGrid also moves
    ''' the month and year combos to match.
    ''' </summary>
    Private Sub umvGroupClass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umvGroupClass.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            If mInvokedBy = "" Then
                mInvokedBy = "Calendar"
            End If

            UpdateCalendar(CDate(umvGroupClass.FirstMonth.MonthNumber.ToString + "/01/" + umvGroupClass.FirstMonth.Year.YearNumber.ToString))
            ReLoadCalendarAndGrid(umvGroupClass.FirstMonth.MonthNumber, umvGroupClass.FirstMonth.Year.YearNumber)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If mInvokedBy = "Calendar" Then
                mInvokedBy = ""
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Closes the form in the same way as the Close button.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region


End Class
End Namespace
