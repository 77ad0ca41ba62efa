' Holds the scheduling form's exposed state and the checks run before an appointment is accepted.
' The properties wrap backing fields that the rest of the form fills, and setting StateWicId also
' clears the flag read through GivenMemberHadAppoinmentScheduled. Verify gathers every missing
' selection, plus whether the chosen grid slot fits inside the resource's availability, into one
' Rules list and raises them together as a FormVerificationException. Two helpers scan
' AppointmentInfo.ScheduleListItems for one member's overlaps: IsGroupScheduleAppointment returns
' True only for items with a group topic and records their span, while IsAppointmentScheduled
' considers only items without one.
Option Explicit On

Imports WIC.Calendar
Imports WIC.Common
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule
Imports DRALENIA.BPDS
Imports Infragistics.Shared
Imports Infragistics

Namespace WIC.Windows.Calendar

    Partial Public Class frmAppointmentScheduling
        Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Controls"

#End Region

#Region "Fields"

#End Region


#Region "Properties"
        ''' <summary>
        ''' Verify and both overlap helpers dereference this without a null check, so it must be
        ''' assigned before any of them runs.
        ''' </summary>
        Public Property AppointmentInfo() As AppointmentInfo
            Get
                Return mAppointmentInfo
            End Get
            Set(ByVal Value As AppointmentInfo)
                mAppointmentInfo = Value
            End Set
        End Property

        Public Property OriginalAppointment() As Appointment
            Get
                Return mOriginalAppointment
            End Get
            Set(ByVal Value As Appointment)
                mOriginalAppointment = Value
            End Set
        End Property

        Public Property CurrentAppointment() As Appointment
            Get
                Return mCurrentAppointment
            End Get
            Set(ByVal Value As Appointment)
                mCurrentAppointment = Value
            End Set
        End Property

        Public Property HouseholdId() As String
            Get
                Return mHouseholdId
            End Get
            Set(ByVal value As String)
                mHouseholdId = value
            End Set
        End Property

        Public Property IsScheduled() As Boolean
            Get
                Return mIsScheduled
            End Get
            Set(ByVal Value As Boolean)
                mIsScheduled = Value
            End Set
        End Property

        ''' <summary>
        ''' Assigning a member makes any earlier overlap finding stale, so the flag is reset on
        ''' every assignment, even when the same id is set again.
        ''' </summary>
        Public Property StateWicId() As String
            Get
                Return mStateWicId
            End Get
            Set(ByVal Value As String)
                mStateWicId = Value
                mGivenMemberHadAppoinmentScheduled = False
            End Set
        End Property
        Public Property OverBooked() As Boolean
            Get
                Return mOverBooked
            End Get
            Set(ByVal Value As Boolean)
                mOverBooked = Value
            End Set
        End Property

        ''' <summary>
        ''' Read-only from outside; the backing field is written inside the form, and the StateWicId
        ''' setter clears it.
        ''' </summary>
        Public ReadOnly Property GivenMemberHadAppoinmentScheduled() As Boolean
            Get
                Return mGivenMemberHadAppoinmentScheduled
            End Get
        End Property
#End Region


#Region "Methods"
        ''' <summary>
        ''' Collects every failed check instead of stopping at the first, so the user sees all
        ''' problems at once; callers learn of failures only through the FormVerificationException
        ''' raised in Finally.
        ''' </summary>
        Private Sub Verify()
            Dim rules As Rules = New Rules
            Dim resourceManager As New ResourceManager
            Try
                rules.Clear()
                ' Removes the halo left by an earlier run before rules are collected again.
                ClearHalo()

                'following code changes are made based on the member name rules.
                If cboMember.SelectedIndex = -1 Then
                    ' Message 10041 is a template whose placeholder is replaced by the field's
                    ' label; the control's Tag is passed with each rule.
                    rules.Add(Rule.LevelTypeEnum.Error, resourceManager.GetString(10041).Replace("{Control Label}", "Member"), , cboMember.Tag)
                End If
                ' Date.MinValue means no day is active on the calendar.
                If umvAppointmentCalendar.CalendarInfo.ActiveDay.Date = Date.MinValue Then
                    rules.Add(Rule.LevelTypeEnum.Error, resourceManager.GetString(10041).Replace("{Control Label}", "Monthly Calendar"), , CStr(umvAppointmentCalendar.Tag))
                End If
                If cboClinic.SelectedIndex = -1 Then
                    rules.Add(Rule.LevelTypeEnum.Error, resourceManager.GetString(10041).Replace("{Control Label}", "Clinic"), , cboClinic.Tag)
                End If
                If cboApptType.SelectedIndex = -1 Then
                    rules.Add(Rule.LevelTypeEnum.Error, resourceManager.GetString(10041).Replace("{Control Label}", "Appointment Type"), , cboApptType.Tag.ToString)
                End If
                ' Fails when nothing is selected or the text is blank; Or evaluates both sides.
                If cboDuration.SelectedIndex = -1 Or cboDuration.Text.Trim = "" Then
                    rules.Add(Rule.LevelTypeEnum.Error, resourceManager.GetString(10041).Replace("{Control Label}", "Duration"), , cboDuration.Tag)
                End If
                If cboWicStatus.Text = "" Then
                    rules.Add(Rule.LevelTypeEnum.Error, resourceManager.GetString(10041).Replace("{Control Label}", "Wic Category"), , cboWicStatus.Tag.ToString)
                End If
                'Check If any time available for Selected month in Participant Calendar
                If mAppointmentInfo.AppointmentMasters.BusinessDays.Count = 0 Then
                    rules.Add(Rule.LevelTypeEnum.Error, resourceManager.GetString(10004), , umvAppointmentCalendar.Tag)
                End If
                ' With no grid cell selected the slot check below is skipped entirely, so this
                ' rule is the only grid-related error reported.
                If dgscheduleappts.ActiveCell Is Nothing Then
                    rules.Add(Rule.LevelTypeEnum.Error, resourceManager.GetString(10583), , umvAppointmentCalendar.Tag)
                End If
                Dim filters As New DRALENIA.BPDS.DataAccess.Filters
                Dim availableTimes As New ResourceSchedules
                If Not dgscheduleappts.ActiveCell Is Nothing Then

                    Dim gridColumn As Integer
                    Dim gridTime As String 'Time Picked up From Grid Selection
                    Dim gridEndTime As String
                    Dim mFound As Boolean
                    Dim gridRow As Integer
                    Dim mEndTimeHalo As String 'End Time Picked up, after which Halo Stops
                    Dim mStartTimeHalo As String 'Start Time Picked up, from which Halo Starts
                    Dim ResourceId As Integer
                    Dim endtime As Date

                    gridRow = dgscheduleappts.ActiveCell.Row.Index
                    gridColumn = dgscheduleappts.ActiveCell.Column.Index
                    ' The start time always comes from column 0 of the active row; the clicked
                    ' column only chooses the resource.
                    gridTime = CType(dgscheduleappts.Rows(gridRow).Cells(0).Value, String)
                    endtime = CType(gridTime, Date)
                    ' Val reads the leading number of the duration text, so "9:00 AM" with "30"
                    ' gives an end of 9:30 AM, and a blank duration gives 0 minutes.
                    gridEndTime = endtime.AddMinutes(Val(cboDuration.Text)).ToShortTimeString
                    Me.mResourceName = mBuildDataTable.Columns(gridColumn).Caption
                    mFound = False

                    ' Both filters are joined with And, so only this resource's blocks on the
                    ' active calendar day are returned.
                    ResourceId = GetResourceIdForColumn(gridColumn)
                    filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AppointmentResourceId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, ResourceId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AvailabilityDate", DRALENIA.BPDS.DataAccess.OperatorType.Equal, umvAppointmentCalendar.CalendarInfo.ActiveDay.Date), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    availableTimes = CType(mAppointmentInfo.AppointmentMasters.ResourceSchedules.Search(filters), ResourceSchedules)

                    For Each ResourceSchedule As ResourceSchedule In availableTimes
                        ' A block passes only if it fully contains the slot, with both ends
                        ' inclusive: for 9:00–9:30 a block 8:00–9:30 passes, but 8:00–9:15 fails.
                        ' The first passing block ends the search.
                        If CDate(ConvertStringToTime(ResourceSchedule.StartTime)) <= CDate(gridTime) And CDate(ConvertStringToTime(ResourceSchedule.EndTime)) >= CDate(gridTime).AddMinutes(Val(cboDuration.Text)) Then
                            mFound = True

                            mStartTimeHalo = ConvertStringToTime(ResourceSchedule.StartTime)
                            mEndTimeHalo = ConvertStringToTime(ResourceSchedule.EndTime)
                            Exit For

                        End If
                    Next
                    If Not mFound Then
                        ' Fills the resource name, slot start and end, and the day as MM/dd/yyyy
                        ' into message 10305; this uses the mResourceManager field rather than the
                        ' local instance.
                        rules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10305).Replace("<ResourceName>", Me.mResourceName).Replace("<Startingtime>", gridTime).Replace("<Endingtime>", gridEndTime).Replace("<Date>", umvAppointmentCalendar.CalendarInfo.ActiveDay.Date.ToString("MM/dd/yyyy")), , dgscheduleappts.Tag.ToString)

                    End If
                End If
                Return
            Catch ex As Exception
                ' Any exception during the checks becomes one more Error rule carrying its
                ' message, so it reaches the caller inside the same verification exception.
                rules.Add(Rule.LevelTypeEnum.Error, ex.Message, , "")
                Return
            Finally
                ' Runs after both Return paths, so a non-empty list always ends in a
                ' FormVerificationException.
                If rules.Count > 0 Then
                    Throw New FormVerificationException(rules)
                End If
                resourceManager = Nothing
            End Try
        End Sub

        'method to load Appointment Duration in the combo box
        Private Sub LoadDuration()

            Dim cboDurationComboList As ComboBox

            cboDurationComboList = Me.cboDuration
            Try
                ' A fresh BindingContext gives this combo its own currency manager, so its
                ' position is not shared with other controls bound to the same list.
                cboDurationComboList.BindingContext = New BindingContext()
                cboDurationComboList.DataSource = Me.mDefaultDurations
                ' The hidden value is the appointment type id while the user sees the default
                ' duration, which Verify later reads through Text.
                cboDurationComboList.ValueMember = "AppointmentTypeId"
                cboDurationComboList.DisplayMember = "DefaultDuration"
                ' Starts with no selection, so Verify reports Duration until the user picks one.
                cboDurationComboList.SelectedIndex = -1
            Catch ex As Exception
                Throw ex
            End Try
        End Sub

        ' Clear DataGrid in Appointment Resource Calendar

        Private Sub ClearDataGrid()
            ' Detaching the data source empties the grid; Refresh repaints it right away.
            dgscheduleappts.DataSource = Nothing
            dgscheduleappts.Refresh()
        End Sub
#End Region

#Region "Group Scheduled"

        ''' <summary>
        ''' Returns True when a group item of this member covers the start or end time or starts
        ''' inside the slot, and records
        ''' that item's span. It returns False when nothing matches, since no value is assigned.
        ''' </summary>
        Private Function IsGroupScheduleAppointment(ByVal stateWicId As String, ByVal StartTime As String, ByVal EndTime As String) As Boolean
            ' Items of other members are ignored.
            For Each ScheduleListItem As ScheduleListItem In Me.mAppointmentInfo.ScheduleListItems
                If ScheduleListItem.StateWicId = stateWicId Then
                    ' And binds tighter than Or, so this reads as "the item covers the start",
                    ' "the item covers the end" or "the item starts inside the slot". An item
                    ' covers a time from its start up to, but
                    ' not including, start plus duration. An item at 0900 lasting 30 minutes
                    ' covers 0915 but not 0930. Only the first four characters of StartTime and
                    ' EndTime are used, so shorter strings throw.
                    If CDate(ConvertStringToTime(ScheduleListItem.Time)) <= CDate(ConvertStringToTime(StartTime.Substring(0, 4))) And CDate(ConvertStringToTime(ScheduleListItem.Time)).AddMinutes(ScheduleListItem.Duration) > CDate(ConvertStringToTime(StartTime.Substring(0, 4))) Or CDate(ConvertStringToTime(ScheduleListItem.Time)) <= CDate(ConvertStringToTime(EndTime.Substring(0, 4))) And CDate(ConvertStringToTime(ScheduleListItem.Time)).AddMinutes(ScheduleListItem.Duration) > CDate(ConvertStringToTime(EndTime.Substring(0, 4))) Or CDate(ConvertStringToTime(ScheduleListItem.Time)) >= CDate(ConvertStringToTime(StartTime.Substring(0, 4))) And CDate(ConvertStringToTime(ScheduleListItem.Time)) < CDate(ConvertStringToTime(EndTime.Substring(0, 4))) Then
                        ' A matching item without a group topic sets False but does not leave the
                        ' loop, so a later group item for the same member can still return True.
                        If ScheduleListItem.GroupTopic = String.Empty Then
                            IsGroupScheduleAppointment = False
                        Else
                            IsGroupScheduleAppointment = True
                            ' The recorded span is the matched item's own time and time plus
                            ' Duration, formatted with the current culture's short time pattern,
                            ' e.g. a 9:00 item lasting 45 minutes gives an end of 9:45 AM.
                            mScheduledApptStartTime = ConvertStringToTime(ScheduleListItem.Time)
                            mScheduledApptEndTime = CDate(ConvertStringToTime(ScheduleListItem.Time)).AddMinutes(ScheduleListItem.Duration).ToShortTimeString
                            Exit For
                        End If
                    End If
                End If
            Next
        End Function
#End Region

        ''' <summary>
        ''' Checks only the member's individual items, whose GroupTopic is empty, against the slot;
        ''' the times are compared as plain integers.
        ''' </summary>
        Private Function IsAppointmentScheduled(ByVal stateWicId As String, ByVal StartTime As Int32, ByVal EndTime As Int32) As Boolean
            Dim appointmentScheduled As Boolean = False

            For Each ScheduleListItem As ScheduleListItem In mAppointmentInfo.ScheduleListItems
                If ScheduleListItem.StateWicId = stateWicId AndAlso ScheduleListItem.GroupTopic = String.Empty Then
                    ' With a slot 900–930, the four branches catch in turn an item 830–1000 that
                    ' covers the slot, 910–920 inside it, 915–1000 starting inside it, and 830–915
                    ' ending inside it. Touching items such as 830–900 or 930–1000 match none, so
                    ' back-to-back appointments do not count as overlaps.
                    If ScheduleListItem.StartTime <= StartTime And ScheduleListItem.EndTime >= EndTime Then
                        appointmentScheduled = True
                        Exit For
                    ElseIf ScheduleListItem.StartTime >= StartTime And ScheduleListItem.EndTime <= EndTime Then
                        appointmentScheduled = True
                        Exit For
                    ElseIf ScheduleListItem.StartTime >= StartTime And ScheduleListItem.StartTime < EndTime And ScheduleListItem.EndTime >= EndTime Then
                        appointmentScheduled = True
                        Exit For
                    ElseIf ScheduleListItem.StartTime <= StartTime And ScheduleListItem.EndTime > StartTime And ScheduleListItem.EndTime <= EndTime Then
                        appointmentScheduled = True
                        Exit For
                    End If
                End If
            Next

            ' False when the member has no individual item overlapping the slot, including when
            ' the list is empty.
            Return appointmentScheduled

        End Function
    End Class

End Namespace
