' Drives the appointment scheduling form: loading its combo boxes, keeping the month view
' calendar, the month and year drop-downs and the appointment grid in step, and routing menu items
' to their controls. Load picks scheduling or rescheduling mode from whether an original
' appointment was supplied, builds the title, initializes the interface and then copies the
' original appointment into the read-only panel. Month changes flow from cboMonth through
' ReLoadCalendarAndGrid into SetCalendarMonth, with the shared mInvokedBy flag telling whether the
' change came from the drop-downs or from the calendar. mSelectedCalendarDate decides whether the
' grid is kept or cleared when the displayed months move.
Imports System.Text
Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinGrid
Imports WIC.Calendar
Imports WIC.Participant
Imports WIC.Common
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.LocalCache

Namespace WIC.Windows.Calendar
Partial Public Class frmAppointmentScheduling
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constants"

#End Region

#Region "Constructor - Destructor"

#End Region

#Region "Variables"


#End Region

#Region "Constants"

#End Region

#Region "Methods"
    ''' <summary>
    ''' Each item's MemberName is overwritten as "StateWicId - MemberName", for example "123 -
    ''' Smith", before the agency filter runs, so items from other agencies are changed too. If no
    ''' item matches mCurrentAgencyId, the combo keeps its previous data source.
    ''' </summary>
    Private Sub LoadMember(ByVal memberListItems As MemberListItems)
        Dim theMemberListItems As MemberListItems
        Dim newName As StringBuilder
        Try
            ' The handler is detached while the data source is rebound, so the selection changes
            ' that binding causes do not run member-change logic.
            RemoveHandler cboMember.SelectedIndexChanged, AddressOf Me.cboMember_SelectedIndexChanged
            If memberListItems.Count > 0 Then
                theMemberListItems = New MemberListItems
                For Each theItem As MemberListItem In memberListItems
                    newName = New StringBuilder
                    With newName
                        .Append(theItem.StateWicId)
                        .Append(" - ")
                        .Append(theItem.MemberName)
                    End With
                    theItem.MemberName = newName.ToString
                    If theItem.AgencyId = mCurrentAgencyId Then
                        theMemberListItems.Add(theItem)
                    End If
                    newName = Nothing
                Next

                If theMemberListItems.Count > 0 Then
                    With Me.cboMember
                        ' A fresh BindingContext gives this combo its own currency manager, so its
                        ' position does not follow other controls bound to the same list.
                        .BindingContext = New BindingContext()
                        .DataSource = theMemberListItems
                        .ValueMember = "StateWicId"
                        .DisplayMember = "MemberName"
                    End With
                End If
            End If
            AddHandler cboMember.SelectedIndexChanged, AddressOf Me.cboMember_SelectedIndexChanged
        Catch exp As Exception
            Throw exp
        Finally
            memberListItems = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The handler is reattached before the default is chosen, so setting SelectedIndex below does
    ''' raise cboApptType_SelectedIndexChanged. The default is the first type whose upper-cased
    ''' Description equals InitialCert, or index 0 when none matches; an empty list leaves the
    ''' selection untouched.
    ''' </summary>
    Public Sub LoadAppointmentTypes(ByVal appointmentTypes As AppointmentTypes)
        Dim x As Short
        RemoveHandler cboApptType.SelectedIndexChanged, AddressOf Me.cboApptType_SelectedIndexChanged
        With Me.cboApptType
            .BindingContext = New BindingContext()
            .DataSource = appointmentTypes
            .ValueMember = "AppointmentTypeId"
            .DisplayMember = "Description"
        End With
        AddHandler cboApptType.SelectedIndexChanged, AddressOf Me.cboApptType_SelectedIndexChanged
        'Find the index for the Initial Certification Appointment Type to set as the default
        Dim InitialCertIndex As Integer = 0
        If appointmentTypes.Count > 0 Then
            For x = 0 To CShort(appointmentTypes.Count - 1)
                If appointmentTypes.Item(x).Description.ToUpper = InitialCert Then
                    InitialCertIndex = x
                    Exit For
                End If
            Next
            Me.cboApptType.SelectedIndex = InitialCertIndex
        End If
    End Sub

    ''' <summary>
    ''' Errors are reported here rather than passed up, so callers such as miRefresh_Click see no
    ''' exception.
    ''' </summary>
    Private Sub RefreshGrid()

        Try
            ClearDataGrid()
            ShowAppointmentListItems()
        Catch exp As Exception
            HandleException(exp, InitialWindowTitle)
        End Try
    End Sub

    Private Sub CloseAppointmentSchedulingForm()
        Me.Dispose()
    End Sub
 
    ''' <summary>
    ''' Limits the calendar to today through the end of the month one year ahead: when today is the
    ''' 15th of a month, MaxDate is the last day of that same month a year later.
    ''' </summary>
    Private Sub SetCalendarMonth(ByVal SelectedDate As Date)

        Try

            'set the ultra calendar control to display the month that contains the selected calendar date 
            Dim calendarInfo As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo = Me.ucciUltraCalendarInfo


            calendarInfo.MinDate = Today

            calendarInfo.MaxDate = WIC.Common.Utilities.GetMonthEndDate(Convert.ToDateTime(Today)).AddYears(1)

            ' And binds tighter than Or, so each month-and-year pair is tested as a unit. This
            ' lets a date earlier in the current month through, although it is before MinDate. A
            ' date outside all three tests leaves the calendar unchanged.
            If Month(SelectedDate) = Month(calendarInfo.MinDate) And Year(SelectedDate) = Year(calendarInfo.MinDate) Or _
                Month(SelectedDate) = Month(calendarInfo.MaxDate) And Year(SelectedDate) = Year(calendarInfo.MaxDate) Or _
                SelectedDate >= calendarInfo.MinDate And SelectedDate <= calendarInfo.MaxDate Then

                'change the active day of the calendar control to the appointment date.
                Dim activeDay As Infragistics.Win.UltraWinSchedule.Day = calendarInfo.GetDay(SelectedDate, True)
                calendarInfo.AllowAllDayEvents = True

                ' Once the month and year combos are loaded, mSelectedCalendarDate stays the
                ' active day while it is still inside the four displayed months; otherwise the
                ' requested date replaces it.
                If mIsMonthYearLoaded Then

                    If IsSelectedDateInDisplayedCalendarSeries(CInt(cboMonth.SelectedValue), CInt(cboYear.Text)) = False Then
                        calendarInfo.ActiveDay.Reset()
                        calendarInfo.ActiveDay = activeDay
                    Else
                        calendarInfo.ActiveDay = calendarInfo.GetDay(mSelectedCalendarDate, True)
                    End If

                Else
                    calendarInfo.ActiveDay = activeDay
                End If


                Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Selected = True

                'change the month displayed on the calendar to the appointment month.
                Me.umvAppointmentCalendar.FirstMonth = calendarInfo.GetMonth(SelectedDate)
            End If
        Catch exp As Exception

            Throw exp
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Runs only in rescheduling mode and reads element 0 of mOriginalScheduleListItems, which Load
    ''' fills only when the appointment has exactly one schedule item. It reads cboClinic.Text, so
    ''' it must run after the combos are loaded. Setting SelectedValue on the appointment type and
    ''' member combos raises their change handlers.
    ''' </summary>
    Private Sub SetOriginalInfo()

        If (mMode = ReschedulingMode) Then
            With Me
                .lblOrigClinicValue.Text = .cboClinic.Text
                .lblOrigDateVal.Text = .mOriginalAppointment.ApptDate.ToShortDateString
                .lblTime.Text = WIC.Common.Utilities.ConvertStringToTime(.mOriginalAppointment.AppointmentTime)
                .lblResource.Text = .mOriginalScheduleListItems(0).Resourcename
                .SelectDuration(mOriginalScheduleListItems(0).Duration.ToString)
                .cboApptType.SelectedValue = .mOriginalAppointment.AppointmentTypeId

                ' lblWic copies the combo text after it is set, so it shows whatever text the
                ' combo accepted.
                .cboWicStatus.Text = GetWicCategoryDescription(mOriginalScheduleListItems(0).Wicstatuscode)
                .lblWic.Text = Me.cboWicStatus.Text
                .txtComments.Text = .mOriginalAppointment.Comments
                .cboMember.SelectedValue = .mOriginalAppointment.StateWicId
            End With
        End If
    End Sub

    ''' <summary>
    ''' Clears only the labels and comments; the combo selections keep their values.
    ''' </summary>
    Private Sub ClearOriginalInfo()
        With Me
            .lblOrigClinicValue.Text = ""
            .lblOrigDateVal.Text = ""
            .lblTime.Text = ""
            .lblResource.Text = ""
            .lblWic.Text = ""
            .txtComments.Text = ""
        End With
    End Sub

    ''' <summary>
    ''' Items are compared with the string form of the duration, for example 30 becomes "30". When
    ''' no item matches, the current selection stays.
    ''' </summary>
    Private Sub SelectDuration(ByVal duration As String)

        For index As Integer = 0 To Me.cboDuration.Items.Count - 1
            If Me.cboDuration.Items.Item(index) = duration Then
                Me.cboDuration.SelectedIndex = index
                Exit For


            End If
        Next
    End Sub

    ''' <summary>
    ''' When the date kept in mSelectedCalendarDate is still within the four months that start at
    ''' newMonth, mLoadGrid is set so the grid keeps its rows. Otherwise the grid is cleared. Either
    ''' way the calendar moves to the first day of the new month.
    ''' </summary>
    Private Sub ReLoadCalendarAndGrid(ByVal newMonth As Integer, ByVal newYear As Integer)

        Try
            If IsSelectedMonthYearInValidRange(newMonth, newYear) = True Then

                'reset the month/ year values to cbo values
                If mInvokedBy = "Calendar" Then
                    SetMonthYearValues()
                End If

                If IsSelectedDateInDisplayedCalendarSeries(newMonth, newYear) = True Then
                    mLoadGrid = True
                    'maintain the same month
                    SetCalendarMonth(GetSelectedStartDate(newMonth, newYear))
                Else
                    mLoadGrid = False
                    'reset the grid selections
                    ClearDataGrid()
                    SetCalendarMonth(GetSelectedStartDate(newMonth, newYear))
                End If
            Else
                'display message to user
                MsgBox("The appointment date cannot be before the current date or after " & _
                 Me.umvAppointmentCalendar.CalendarInfo.MaxDate.ToShortDateString & _
                 ".  Please select a valid date to refresh the calendar.", MsgBoxStyle.Information, Me.Text)
            End If
        Catch exp As Exception
            HandleException(exp, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The allowed span runs from the month of MinDate to the month of MaxDate, so it covers two
    ''' calendar years. For a year matching neither, no branch returns and the function yields
    ''' False; a swallowed exception also yields False.
    ''' </summary>
    Private Function IsSelectedMonthYearInValidRange(ByVal SelMonth As Integer, ByVal SelYear As Integer) As Boolean

        Dim MinMonth, MinYear, MaxMonth, MaxYear As Integer
        Dim mcalDate As Date
        Dim mcalMaxDate As Date

        Try
            mcalDate = Me.umvAppointmentCalendar.CalendarInfo.MinDate
            mcalMaxDate = Me.umvAppointmentCalendar.CalendarInfo.MaxDate

            MinMonth = Month(mcalDate)
            MinYear = Year(mcalDate)

            MaxMonth = Month(mcalMaxDate)
            MaxYear = Year(mcalMaxDate)

            If SelYear = MinYear Then
                'compare the month values
                If SelMonth < MinMonth Then
                    Return False
                Else
                    Return True
                End If
            ElseIf SelYear = MaxYear Then
                'compare the month values
                If SelMonth > MinMonth Then
                    Return False
                Else
                    Return True
                End If
            End If


        Catch exp As Exception
            'do nothing
        End Try

    End Function

    ''' <summary>
    ''' Setting cboMonth.SelectedValue raises cboMonth_SelectedIndexChanged. Callers set mInvokedBy
    ''' to "Calendar" first, so that handler skips its own reload and does not recurse back here.
    ''' </summary>
    Private Sub SetMonthYearValues()

        Cursor = Cursors.WaitCursor
        Dim displaydate As Date = Me.ucciUltraCalendarInfo.ActiveDay.Date
        Try

            'set the month and year values of the drop down to the calendar value 
            With Me
                .cboMonth.SelectedValue = Me.umvAppointmentCalendar.FirstMonth.MonthNumber.ToString
                .cboYear.Text = Me.umvAppointmentCalendar.FirstMonth.Year.YearNumber.ToString
            End With

        Catch exp As System.Exception
            HandleException(exp, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Tests whether mSelectedCalendarDate falls in the four consecutive months starting at
    ''' newMonth, rolling into the next year when needed. For newMonth 11 of year Y the window is
    ''' November and December of Y plus January and February of Y+1. Months 1 to 9 stay inside one
    ''' year; 9 covers September to December. A month outside 1 to 12 matches no case and yields
    ''' False.
    ''' </summary>
    Private Function IsSelectedDateInDisplayedCalendarSeries(ByVal newMonth As Integer, ByVal newYear As Integer) As Boolean
        Try

            Select Case newMonth
                Case 1 To 9
                    If Year(mSelectedCalendarDate).Equals(newYear) Then
                        If (Month(mSelectedCalendarDate) >= newMonth And Month(mSelectedCalendarDate) <= newMonth + 3) Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If

                Case 10
                    If Year(mSelectedCalendarDate).Equals(newYear) And (Month(mSelectedCalendarDate) = 10 Or Month(mSelectedCalendarDate) = 11 Or Month(mSelectedCalendarDate) = 12) Then
                        Return True
                    ElseIf Year(mSelectedCalendarDate).Equals(newYear + 1) And Month(mSelectedCalendarDate) = 1 Then
                        Return True
                    Else
                        Return False
                    End If

                Case 11
                    If Year(mSelectedCalendarDate).Equals(newYear) And (Month(mSelectedCalendarDate) = 11 Or Month(mSelectedCalendarDate) = 12) Then
                        Return True
                    ElseIf Year(mSelectedCalendarDate).Equals(newYear + 1) And (Month(mSelectedCalendarDate) = 1 Or Month(mSelectedCalendarDate) = 2) Then
                        Return True
                    Else
                        Return False
                    End If

                Case 12
                    If Year(mSelectedCalendarDate).Equals(newYear) And Month(mSelectedCalendarDate) = 12 Then
                        Return True
                    ElseIf Year(mSelectedCalendarDate).Equals(newYear + 1) And (Month(mSelectedCalendarDate) = 1 Or Month(mSelectedCalendarDate) = 2 Or Month(mSelectedCalendarDate) = 3) Then
                        Return True
                    Else
                        Return False
                    End If

            End Select
        Catch exp As Exception
            'do nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds a "yyyyMM" key, padding the month to two digits so that year and month 3 end in "03".
    ''' If the helper throws, the error is reported and the function returns the default Date value.
    ''' </summary>
    Private Function GetSelectedStartDate(ByVal newMonth As Integer, ByVal newYear As Integer) As Date
        Try
            Return WIC.Common.Utilities.GetMonthStartDate(newYear & CStr(newMonth).PadLeft(2, "0"c))
        Catch exp As Exception
            HandleException(exp, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' Returns True as soon as any resource schedule's AvailabilityDate equals CheckDate, including
    ''' its time part. A missing list or an unset CheckDate returns False. Or does not
    ''' short-circuit, but the date test is harmless when the list is Nothing.
    ''' </summary>
    Private Function IsResourceAssigned(ByRef AppointmentMasters As AppointmentMasters, ByVal CheckDate As Date) As Boolean
        Dim rtnFlag As Boolean = False
        If AppointmentMasters Is Nothing Or CheckDate = Nothing Then Return rtnFlag
        Dim resourceSchedule As ResourceSchedule
        With AppointmentMasters
            For Each resourceSchedule In .ResourceSchedules
                If resourceSchedule.AvailabilityDate = CheckDate Then Return True
            Next
        End With
        Return rtnFlag
    End Function


#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Runs for every path that closes the form, including miExit_Click.
    ''' </summary>
    Private Sub frmAppointmentScheduling_FormClosed(ByVal sender As Object, _
                                               ByVal e As System.Windows.Forms.FormClosedEventArgs) _
                                               Handles Me.FormClosed
        Try
            ClearHalo()
        Catch exp As Exception
            HandleException(exp, Me.Text)
        End Try

    End Sub

    Private Sub frmAppointmentScheduling_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Logger.Write("SA - Load - Start")

        ' The help file is looked up one folder above the application's base directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
        If (OriginalAppointment Is Nothing) Then
            HelpProvider1.SetHelpKeyword(Me, "Clinic/Schedule_Appointments_for_Household_SCREEN.htm")
        Else
            HelpProvider1.SetHelpKeyword(Me, "Clinic/Reschedule_Appointment_for_Household_SCREEN.htm")
        End If

        dgscheduleappts.DisplayLayout.UseFixedHeaders = True

        Cursor = Cursors.WaitCursor
        Dim titleBuilder As New StringBuilder
        Dim resourceMgr As New ResourceManager
        Try

            'save off the orginal appointment information  for reference when in reschedule mode.
            If Not (OriginalAppointment Is Nothing) AndAlso (AppointmentInfo.ScheduleListItems.Count = 1) Then
                mOriginalScheduleListItems = AppointmentInfo.ScheduleListItems
            End If

            If (Not (mStateWicId) Is Nothing AndAlso mStateWicId.Length > 0) Then
                SetMemberClinic()
            End If

            'set the form titles based on the mode.
            If (OriginalAppointment Is Nothing) Then
                mMode = SchedulingMode
                Me.miScheduleAppt.Text = "&Schedule Appointment"
                mnuSchedule.Text = "&Schedule"
                With Me
                    .grpOriginalInfoemation.Visible = False
                    .Icon = resourceMgr.GetIcon(4039D)
                    titleBuilder.Append(FormTitle.Replace(ReschedulingMode, SchedulingMode))
                    titleBuilder.Append(" ")
                    titleBuilder.Append("(")
                    titleBuilder.Append(HouseholdId)
                    titleBuilder.Append(")")
                    .miDeleteAppt.Enabled = False
                End With
            Else
                mMode = ReschedulingMode
                miDeleteAppt.Enabled = False
                Me.miChangeMember.Enabled = False
                mnuSchedule.Text = "&Reschedule"
                mCurrentClinicId = OriginalAppointment.ClinicId
                Me.miChangeApptType.Enabled = False
                Me.miScheduleAppt.Text = "Re&schedule Appointment"
                With Me
                    .grpOriginalInfoemation.Visible = True
                    titleBuilder.Append(FormTitle)
                    titleBuilder.Append(" ")
                    titleBuilder.Append("(")
                    titleBuilder.Append(HouseholdId)
                    titleBuilder.Append(")")
                    mFirstClassDay = mOriginalAppointment.ApptDate

                End With
            End If

            Logger.Write("SA - Load - 1")

            'load combo boxes  and intialize calendar 
            InitializeInterface()

            Logger.Write("SA - Load - 2")

            'Move the original appointment info to the original appointment info panel
            SetOriginalInfo()

            Logger.Write("SA - Load - 3")

            'Display the title based on the Mode
            Me.Text = titleBuilder.ToString
            Me.btnDeleteAppt.Enabled = False
            Me.btnNotes.Enabled = False
            EnableNotes()
            mResourceCount = 1

            ' The clinic text after the first "-" becomes the caption, so "12-Main" gives "Main".
            ' Text without a dash gives an IndexOf of -1, so the whole text is used.
            Me.dgscheduleappts.Text = New StringBuilder(CaptionText).Append(Me.cboClinic.Text.Substring(cboClinic.Text.IndexOf("-") + 1)).Append(" - ").Append(Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date.ToShortDateString).ToString

            Me.dgscheduleappts.DisplayLayout.Override.MinRowHeight = 17
            Me.dgscheduleappts.DisplayLayout.Override.DefaultRowHeight = 17

            'set up clinic medical update local label value
            Label4.Text = BusinessRules.GetClnMedicalUpdateLabelValue().ToString()

        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            ' The cursor is restored even when loading failed; failures are reported through
            ' HandleException instead of stopping the form from showing.
            resourceMgr = Nothing
            Cursor = Cursors.Default

        End Try

        Logger.Write("SA - Load - End")

    End Sub

    Private Sub miChangeApptType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miChangeApptType.Click
        cboApptType.Focus()
    End Sub

    Private Sub miChangeClinic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miChangeClinic.Click
        cboClinic.Focus()
    End Sub

    Private Sub miChangeDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miChangeDate.Click
        cboMonth.Focus()
    End Sub

    Private Sub miChangeDuration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miChangeDuration.Click
        cboDuration.Focus()
    End Sub

    Private Sub miChangeMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miChangeMember.Click
        cboMember.Focus()
    End Sub

    Private Sub miRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miRefresh.Click
        Cursor = Cursors.WaitCursor
        Try
            Me.RefreshGrid()

        Catch exp As Exception
            HandleException(exp, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miScheduleAppt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miScheduleAppt.Click
        ' PerformClick raises Click only when the button can be selected, so a disabled OK button
        ' makes this menu item do nothing.
        Me.btnOK.PerformClick()
    End Sub

    Private Sub miDeleteAppt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDeleteAppt.Click
        Try
            'Set focus to the grid and call the click event
            Me.dgscheduleappts.Focus()
            Me.btnDeleteAppt.PerformClick()

        Catch exp As Exception
            HandleException(exp, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub miExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miExit.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Close raises FormClosed, which clears the halo before the form goes away.
            Me.Close()
        Catch exp As Exception
            HandleException(exp, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' mInvokedBy acts as a re-entrancy flag. An empty value means the user changed the month, so
    ''' this handler claims it as "Date". When SetMonthYearValues changes the combo under
    ''' "Calendar", the reload branch is skipped.
    ''' </summary>
    Private Sub cboMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMonth.SelectedIndexChanged

        Cursor = Cursors.WaitCursor
        Try
            If mInvokedBy = "" Then
                mInvokedBy = "Date"
            End If

            If mInvokedBy = "Date" Then
                ' Before the month and year combos are fully loaded, the calendar simply shows the
                ' current month.
                If mIsMonthYearLoaded Then
                    mMonthYearValue = cboMonth.SelectedValue + "/" + cboYear.Text
                    Me.ReLoadCalendarAndGrid(CInt(cboMonth.SelectedValue), CInt(cboYear.Text))
                Else
                    Me.SetCalendarMonth(Now.Date)

                End If
            End If

            ' Appointment masters are reloaded for the whole MinDate to MaxDate range, not only
            ' the chosen month, before business days are colored.
            If Not (mAppointmentInfo Is Nothing) Then
                mAppointmentInfo.AppointmentMasters = _
                 ServiceAgents.Instance.CalendarServicesAgent.getAppointmentMasters(mCurrentAgencyId, _
                                                                                                        mCurrentClinicId, _
                                                                                                        mHouseholdId, _
                                                                                                        Me.umvAppointmentCalendar.CalendarInfo.MinDate, _
                                                                                                        Me.umvAppointmentCalendar.CalendarInfo.MaxDate)
                'format the business days
                ColorBusinessDay(Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date, mAppointmentInfo.AppointmentMasters)

            End If

            ' The first day of the chosen month is built from its year and month numbers, so the
            ' current culture's date order does not matter.
            If Not (mAppointmentInfo Is Nothing) Then UpdateCalendar(mAppointmentInfo.AppointmentMasters, New Date(CInt(Me.cboYear.Text), CInt(Me.cboMonth.SelectedValue), 1))

        Catch exp As Exception
            HandleException(exp, InitialWindowTitle)
        Finally
            ' Only a "Date" flag is cleared here; a "Calendar" flag is left for the code that set
            ' it.
            If mInvokedBy = "Date" Then mInvokedBy = ""
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cboViewBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboViewBy.SelectedIndexChanged
        Cursor = Cursors.WaitCursor
        Try
            ' An index of -1 means nothing is selected, for example while the list is being
            ' rebound, so no view is redrawn.
            If Me.cboViewBy.SelectedIndex <> -1 Then
                If Me.radWeekView.Checked Then
                    Me.ShowWeekView()
                Else
                    Me.ShowAppointmentListItems()
                End If
            End If

        Catch exp As Exception
            HandleException(exp, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub


#End Region

#Region " Windows Form Designer generated code "


#End Region

End Class
End Namespace
