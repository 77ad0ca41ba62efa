' Builds the appointment scheduling screen for a household by fetching reference data, appointment
' lookups and appointment masters from the service agents, filling the month, year, clinic,
' member, type and duration controls, and marking calendar days with clinic hours and booking
' colors. InitializeInterface drives the load in a fixed order: lookup data must exist before
' ShowAppointmentLookup fills the combos, and masters before ShowAppointmentMasters adds day
' notes. The default duration and member selection are read only after those combos are filled.
' GetTimeSlice and AddToTime turn a start and end time into "HHmm" row times. ColorCodeGridItems
' then paints grid cells by matching appointment times against those rows. mAppointmentInfo,
' mDatesBooked, mTimeSlices and mBuildDataTable are form state shared across these methods.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Calendar
Imports WIC.ServiceAgents
Imports WIC.Reporting
Imports WIC.Windows.Calendar.Utilities
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports WIC.LocalCache

Namespace WIC.Windows.Calendar
Partial Public Class frmAppointmentScheduling
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Instance Variables "

#End Region

#Region "Interface Methods"

    ''' <summary>
    ''' Runs the full load once per form instance; any failure inside is thrown on to the caller, so
    ''' the form is left partly filled if a service call fails midway.
    ''' </summary>
    Private Sub InitializeInterface()
        Try
            ' The same filter set is used twice: first to keep only active resources, then cleared
            ' at the end and refilled to look up the default duration.
            Dim filtersAppointmentType As New Filters

            Dim wicStatuses As New WIC.Common.WicStatuses

            'get all of our reference information
            mLocalReferenceData.GetData(LocalReferenceData.TableEnum.WicStatuses, WIC.Common.Mapping.WicStatusMapping.GetMappings(), CType(wicStatuses, DRALENIA.BPDS.BusinessObjectCollection), Nothing, False)

            WIC.Common.Logger.Write("SA - Load - 1.1")

            ' Durations for the whole agency are fetched once here and searched locally near the
            ' end by appointment type and clinic.
            mDefaultDurations = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetDefaultDurations(mCurrentAgencyId)

            WIC.Common.Logger.Write("SA - Load - 1.2")

            ' add the calendar years to the drop down
            RemoveHandler cboYear.SelectedIndexChanged, AddressOf Me.cboYear_SelectedIndexChanged
            ' The list holds only the current year Y and Y+1, and index 0 selects Y; the change
            ' handler is detached around this block so setting the index does not fire it before
            ' the month list exists.
            With cboYear
                .Items.Add(Now.Year())
                .Items.Add(Now.Year() + 1)
                .SelectedIndex = 0
            End With
            AddHandler cboYear.SelectedIndexChanged, AddressOf Me.cboYear_SelectedIndexChanged

            ' LoadMonth must run before cboMonth.SelectedValue is read below; the flag is set only
            ' afterwards, so it stays False while the months load.
            Me.LoadMonth()
            Me.mIsMonthYearLoaded = True

            WIC.Common.Logger.Write("SA - Load - 1.3")

            Me.LoadViewBy()

            WIC.Common.Logger.Write("SA - Load - 1.4")

            ' Adding a column whose name already exists in the table throws, so this setup relies
            ' on running only once per form instance. Columns added by name alone are string
            ' columns; only SortOrder is typed Int32, so it sorts numerically.
            mResourceMember.Columns.Add(New DataColumn("MemberName"))
            mResourceMember.Columns.Add(New DataColumn("ResourceName"))
            mResourceMember.Columns.Add(New DataColumn("Time"))
            mResourceMember.Columns.Add(New DataColumn("Columns"))
            mResourceMember.Columns.Add(New DataColumn("ResourceID"))
            mResourceMember.Columns.Add("SortOrder", GetType(System.Int32))

            ' Create a new instance
            If (Me.OriginalAppointment Is Nothing) Then
                ' Only a new appointment gets a fresh AppointmentInfo; when editing, the existing
                ' mAppointmentInfo is kept and must hold at least one schedule item, because the
                ' Else branch below reads ScheduleListItems(0).
                mAppointmentInfo = New WIC.Calendar.AppointmentInfo()
            End If
            ' Notes are cleared so that ShowAppointmentMasters does not stack a second
            ' clinic-hours note on days already noted by an earlier load.
            ucciUltraCalendarInfo.Notes.Clear()

            ' The month value and year text are joined with a slash, e.g. month 3 with year Y
            ' gives "3/Y".
            Dim monthYear As String = cboMonth.SelectedValue + "/" + cboYear.Text
            mMonthYearValue = monthYear

            ' The visible calendar range is held as strings here and converted to DateTime only
            ' when the masters are requested.
            Dim startDate As String = umvAppointmentCalendar.CalendarInfo.MinDate
            Dim endDate As String = umvAppointmentCalendar.CalendarInfo.MaxDate

            With mAppointmentInfo
                ' Lets Get the appointment Lookup object
                Dim appointmentLookupStartDateTime As DateTime = New DateTime(Today.Year, Today.Month, Today.Day, 0, 0, 0)
                appointmentLookupStartDateTime = appointmentLookupStartDateTime.AddHours(-2)
                Dim appointmentLookupEndDateTime As New DateTime(Today.Year, Today.Month, Today.Day, 23, 59, 59)

                WIC.Common.Logger.Write("SA - Load - 1.4.1")
                .AppointmentLookup = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetAppointmentLookup(
                    mCurrentAgencyId, mCurrentClinicId, appointmentLookupStartDateTime, appointmentLookupEndDateTime)
                WIC.Common.Logger.Write("SA - Load - 1.4.2")

                'Filter the collection with only the active rows
                'Exclude the records  while creatig appointment
                filtersAppointmentType.Add(New Filter("Active", OperatorType.Equal, True), ComparerType.And)
                ' DirectCast throws if Search does not return an AppointmentResources collection;
                ' the result holds only rows whose Active field equals True.
                mResourceNames = DirectCast(.AppointmentLookup.AppointmentResources.Search(filtersAppointmentType), WIC.Calendar.AppointmentResources)
                WIC.Common.Logger.Write("SA - Load - 1.4.3")

                ' Lets get MemberListItems
                CType(.AppointmentLookup, WIC.Calendar.ScheduleLookup).MemberListItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetMemberListItems(Me.mHouseholdId)
                WIC.Common.Logger.Write("SA - Load - 1.4.4")

                ' Lets Get the appointment Master Object
                .AppointmentMasters = WIC.ServiceAgents.Instance.CalendarServicesAgent.getAppointmentMasters(
                    mCurrentAgencyId, mCurrentClinicId, mHouseholdId, CType(startDate, DateTime).AddHours(-2), CType(endDate, DateTime))
                WIC.Common.Logger.Write("SA - Load - 1.4.5")
                If (Me.OriginalAppointment Is Nothing) Then
                    WIC.Common.Logger.Write("SA - Load - 1.4.6")
                Else
                    'Append '00' to the Appointment start time only when
                    '''the start time is in 2300 format and not 1830 format
                    If .ScheduleListItems(0).Time.Trim.Length > 4 Then
                        .ScheduleListItems(0).Time = WIC.Common.Utilities.ConvertTimeToString(.ScheduleListItems(0).Time.Trim)
                    End If
                End If
            End With

            WIC.Common.Logger.Write("SA - Load - 1.5")

            adjustDatesToZero()

            ' The lookup fills the clinic, member and type combos, which the member selection and
            ' duration search further down depend on.
            Me.ShowAppointmentLookup(mAppointmentInfo.AppointmentLookup)

            WIC.Common.Logger.Write("SA - Load - 1.6")

            ' Adds the clinic-hours notes, which is why the Notes collection was cleared earlier
            ' in this method.
            Me.ShowAppointmentMasters(mAppointmentInfo.AppointmentMasters)
            WIC.Common.Logger.Write("SA - Load - 1.7")

            ' The Nothing check comes first because AndAlso skips the Length call when no ID was
            ' given, so no member is preselected in that case.
            If (Not mStateWicId Is Nothing) AndAlso mStateWicId.Length > 0 Then
                cboMember.SelectedValue = mStateWicId

                'To display the wic status description of the selected member
                For Each objMemberList As MemberListItem In CType(mAppointmentInfo.AppointmentLookup, ScheduleLookup).MemberListItems
                    If objMemberList.StateWicId = mStateWicId Then
                        cboWicStatus.Text = GetWicCategoryDescription(objMemberList.WicStatus)
                        Exit For
                    End If
                Next
            End If

            WIC.Common.Logger.Write("SA - Load - 1.8")
            Me.ShowAppointmentListItems()
            WIC.Common.Logger.Write("SA - Load - 1.9")

            mSelectedCalendarDate = Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date

            ' The default duration must match both the selected appointment type and the selected
            ' clinic; only the first match is used, and with no match cboDuration is left
            ' unchanged.
            With filtersAppointmentType
                .Clear()
                .Add(New Filter("AppointmentTypeId", OperatorType.Equal, cboApptType.SelectedValue()), ComparerType.And)
                .Add(New Filter("ClinicId", OperatorType.Equal, cboClinic.SelectedValue()), ComparerType.And)

                ''Get the Default Duration using the AppointmentType Filter
                Dim temList As New DefaultDurations
                temList = DirectCast(mDefaultDurations.Search(filtersAppointmentType), WIC.Calendar.DefaultDurations)
                If temList.Count > 0 Then
                    cboDuration.Text = CType(temList(0).Duration, String)
                End If
            End With

            ''default the Day View
            radDayView.Checked = True
            ' Day view is always checked, but the group that switches views is enabled only when
            ' the business rule allows the week view.
            If BusinessRules.IsAppointmentWeekViewEnabled() Then
                grpViewCalendarBy.Enabled = True
            Else
                grpViewCalendarBy.Enabled = False
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The clinic list loads first, then members from the ScheduleLookup view, then appointment
    ''' types; the cast throws if the lookup is not a ScheduleLookup.
    ''' </summary>
    Private Sub ShowAppointmentLookup(ByVal appointmentLookup As AppointmentLookup)
        ' Show the LookupCollections
        Me.LoadClinic()
        Me.LoadMember(CType(appointmentLookup, ScheduleLookup).MemberListItems)
        Me.LoadAppointmentTypes(appointmentLookup.AppointmentTypes)
    End Sub

    ''' <summary>
    ''' Rebuilds the booked-date table for the visible range, then adds one clinic-hours note per
    ''' business day. It ends by refreshing the calendar from the first day of the first visible
    ''' month.
    ''' </summary>
    Private Sub ShowAppointmentMasters(ByVal appointmentMasters As AppointmentMasters)
        Dim aStartTime As String = ""
        Dim aEndTime As String = ""
        Dim filtersClinic As Filters
        Dim clinicHours As BusinessHours
        Dim clinicNote As Infragistics.Win.UltraWinSchedule.Note

        filtersClinic = New Filters
        mDatesBooked = New Hashtable()
        ' mDatesBooked is rebuilt from scratch; each date in the first column is stored once with
        ' the value "Y", and repeats are skipped because Hashtable.Add throws on a duplicate key.
        mDatesBookedDS = ServiceAgents.Instance.CalendarServicesAgent.IsDatesFullyBooked(mCurrentAgencyId, mCurrentClinicId, umvAppointmentCalendar.CalendarInfo.MinDate, umvAppointmentCalendar.CalendarInfo.MaxDate)

        Dim dRow As DataRow
        For Each dRow In mDatesBookedDS.Tables(0).Rows
            If Not mDatesBooked.Contains(dRow(0)) Then
                mDatesBooked.Add(dRow(0), "Y")
            End If
        Next

        ' Lets set the Business Hours for the Appointment Master.
        With appointmentMasters

            ' Resetting the per-day looks clears day appearances set by an earlier load before the
            ' calendar is refreshed.
            uclUltraCalendarLook.DaysOfYearLook.Reset()

            Dim businessDay As BusinessDay
            For Each businessDay In CType(appointmentMasters, ScheduleMasters).BusinessDays

                '' Buildout the business day filters
                filtersClinic = New Filters
                filtersClinic.Add(New Filter("BusinessDate", OperatorType.Equal, businessDay.BusinessDate), ComparerType.And)

                '' Search the Business Days for the correct ones.
                clinicHours = DirectCast(CType(appointmentMasters, ScheduleMasters).BusinessHours.Search(filtersClinic), WIC.Calendar.BusinessHours)

                '' set the start time and the end time for the business day
                If clinicHours.Count > 1 Then
                    aStartTime = clinicHours(0).StartTime.Substring(0, 2) + ":" + clinicHours(0).StartTime.Substring(2, 2)
                    aEndTime = clinicHours(clinicHours.Count - 1).EndTime.Substring(0, 2) + ":" + clinicHours(clinicHours.Count - 1).EndTime.Substring(2, 2)
                ElseIf clinicHours.Count = 1 Then
                    aStartTime = clinicHours(0).StartTime.Substring(0, 2) + ":" + clinicHours(0).StartTime.Substring(2, 2)
                    aEndTime = clinicHours(0).EndTime.Substring(0, 2) + ":" + clinicHours(0).EndTime.Substring(2, 2)
                End If

                ' A day with no hour rows keeps both strings empty, so it gets no note.
                If (aStartTime.Length > 0) And (aEndTime.Length > 0) Then

                    clinicNote = New Infragistics.Win.UltraWinSchedule.Note(businessDay.BusinessDate)

                    ' Each "HH:mm" text is parsed as a Date and shown in 12-hour form, e.g. 08:00
                    ' and 17:00 become "08:00AM-05:00PM".
                    clinicNote.Description = Format(CType(aStartTime, Date), "hh:mmtt") + "-" + Format(CType(aEndTime, Date), "hh:mmtt")
                    clinicNote.Appearance.FontData.SizeInPoints = 7
                    clinicNote.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                    Me.ucciUltraCalendarInfo.Notes.Add(clinicNote)
                End If
                ' Cleared for every day so that a day without hours never reuses the previous
                ' day's times.
                aStartTime = ""
                aEndTime = ""

            Next

        End With
        ' The refresh date is built as month/01/year from the first visible month, e.g. "3/01/Y",
        ' and converted to DateTime.
        Me.UpdateCalendar(CType(Me.mAppointmentInfo.AppointmentMasters, WIC.Calendar.AppointmentMasters), CType(umvAppointmentCalendar.FirstMonth.MonthNumber.ToString() & "/01/" & umvAppointmentCalendar.FirstMonth.Year.YearNumber.ToString(), DateTime))
    End Sub

    ''' <summary>
    ''' Sets one calendar day's back color: gray when the masters lack business hours or resource
    ''' schedules for that date, turquoise when the date is in the booked table with "Y", and yellow
    ''' otherwise. It also rebuilds mDatesBooked from the service on every call.
    ''' </summary>
    Private Sub ColorBusinessDay(ByVal theDate As DateTime, ByVal appointmentMasters As WIC.Calendar.AppointmentMasters)
        Dim filtersBusinessHours As New Filters
        filtersBusinessHours.Add(New Filter("BusinessDate", OperatorType.Equal, theDate), ComparerType.And)
        Dim filtersResourceSchedules As New Filters
        filtersResourceSchedules.Add(New Filter("AvailabilityDate", OperatorType.Equal, theDate), ComparerType.And)
        mDatesBooked = New Hashtable()
        mDatesBookedDS = ServiceAgents.Instance.CalendarServicesAgent.IsDatesFullyBooked(mCurrentAgencyId, mCurrentClinicId, Me.umvAppointmentCalendar.CalendarInfo.MinDate, Me.umvAppointmentCalendar.CalendarInfo.MaxDate)
        Dim dRow As DataRow
        For Each dRow In mDatesBookedDS.Tables(0).Rows
            If Not mDatesBooked.Contains(dRow(0)) Then
                mDatesBooked.Add(dRow(0), "Y")
            End If
        Next

        ' Plain And evaluates both Contains calls; gray is used whenever either one is False.
        If appointmentMasters.BusinessHours.Contains(filtersBusinessHours) And _
            appointmentMasters.ResourceSchedules.Contains(filtersResourceSchedules) Then

            If mDatesBooked.Contains(theDate) Then
                If (mDatesBooked(theDate) = "Y") Then
                    Me.uclUltraCalendarLook.DaysOfYearLook.Item(theDate).Appearance.BackColor = Color.Turquoise
                End If
            Else
                Me.uclUltraCalendarLook.DaysOfYearLook.Item(theDate).Appearance.BackColor = Color.Yellow
            End If
        Else
            Me.uclUltraCalendarLook.DaysOfYearLook.Item(theDate).Appearance.BackColor = Color.Gray
        End If
    End Sub

    ''' <summary>
    ''' Adds minutes to an "HHmm" time and returns a four-digit "HHmm" string, also written to
    ''' TimeIn24Hrs. The hour advances by one whenever the minutes reach 60, e.g. 0850 plus 15 gives
    ''' 65 minutes, so hour 09 and minute 05, which becomes "0905".
    ''' </summary>
    Public Function AddToTime(ByVal BaseTime As String, ByVal MinutesToAdd As Integer, _
                              ByRef TimeIn24Hrs As String, Optional ByRef AmPm As String = "AM") As String
        Dim hh As Integer = BaseTime.Substring(0, 2)
        Dim mi As Integer = BaseTime.Substring(2, 2)

        Dim nhh As Integer = hh
        Dim nmi As Integer = mi + MinutesToAdd

        If nmi >= 60 Then
            nhh += 1
            nmi = nmi Mod 60

            ' Only hours above 24 wrap; an hour of exactly 24 is kept, so 2350 plus 15 gives
            ' "2405".
            If nhh <> 24 AndAlso nhh > 24 Then nhh = IIf(nhh > 24, nhh Mod 24, nhh)
        End If

        ' Each part is zero-padded to two digits, e.g. hour 9 and minute 5 give "0905".
        Dim FormatTime As String = IIf(nhh < 10, "0", "") & nhh.ToString & IIf(nmi < 10, "0", "") & nmi.ToString

        TimeIn24Hrs = FormatTime.Substring(0, 4)
        Return FormatTime
    End Function

    ''' <summary>
    ''' Recursively appends row times after StartTime; the start itself is never added. With start
    ''' 0800, end 0900 and step 15 it adds 0815, 0830 and 0845, then 0900, because 0845 plus 15
    ''' equals a closing time that falls on the hour; 0915 then ends the recursion. Each slice adds
    ''' one level of recursion.
    ''' </summary>
    Public Sub GetTimeSlice(ByVal StartTime As String, ByVal EndTime As String, ByVal Frequency As Integer, ByRef mTimeSlices As System.Collections.ArrayList, Optional ByRef AmPm As String = "AM")
        If CType(WIC.Common.Utilities.ConvertStringToTime(EndTime), Date) > CType(WIC.Common.Utilities.ConvertStringToTime(StartTime), Date) Then
            Dim nStartTime As String, TimeIn24Hrs As String = String.Empty
            nStartTime = AddToTime(StartTime, Frequency, TimeIn24Hrs, AmPm)

            mTimeSlices.Add(nStartTime)

            ' From the first slice on, the step is the View By selection rather than the caller's
            ' Frequency, and the recursive call passes it on; the selected value must convert to
            ' an Integer.
            Frequency = cboViewBy.SelectedValue.ToString.Trim
            ' The continue test compares clock times, e.g. 0815 plus 15 minutes gives 08:30,
            ' against 09:00. A closing time on the hour is still added as a slice, because the
            ' callers drop the last slice when both bounds fall on the hour.
            Dim nextSlice As Date = CType(WIC.Common.Utilities.ConvertStringToTime(TimeIn24Hrs), Date).AddMinutes(Frequency)
            Dim closing As Date = CType(WIC.Common.Utilities.ConvertStringToTime(EndTime), Date)
            If nextSlice < closing Or (nextSlice = closing And closing.Minute = 0) Then
                GetTimeSlice(nStartTime.Substring(0, 4), EndTime, Frequency, mTimeSlices, AmPm)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets grid header captions from the built table's captions, skipping column 0. A column
    ''' whose name, minus its last character, equals the previous column's name is skipped, e.g.
    ''' "Nurse2" after "Nurse", so extra columns of one resource keep their current header.
    ''' </summary>
    Private Sub ClearColumnName()

        Dim tempTable As DataTable = CType(dgscheduleappts.DataSource, DataTable)
        If dgscheduleappts.Rows.Count > 0 Then
            Dim oldColumnName As String
            Dim columnIndex As Integer
            Dim newColumnname As String
            For columnIndex = 0 To dgscheduleappts.Rows(0).Cells.Count - 1
                If columnIndex > 0 Then
                    newColumnname = mBuildDataTable.Columns(columnIndex).ColumnName.Remove(mBuildDataTable.Columns(columnIndex).ColumnName.Length - 1, 1)
                    If mBuildDataTable.Columns(columnIndex - 1).ColumnName.ToString = newColumnname Then
                        Continue For
                    Else
                        oldColumnName = mBuildDataTable.Columns(columnIndex).Caption
                        dgscheduleappts.Rows(0).Cells(columnIndex).Column.Header.Caption = oldColumnName
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Joins every digit character found anywhere in the name and returns it as an Integer, e.g.
    ''' "Room2B3" gives 23.
    ''' </summary>
    Private Function GetColumnIndex(ByVal columnName As String) As Integer
        Dim index As Integer
        Dim chrArray As Char()
        Dim indexName As String = String.Empty

        chrArray = columnName.ToCharArray()

        For index = 0 To chrArray.Length - 1
            If IsNumeric(chrArray(index)) Then
                If indexName <> String.Empty Then
                    indexName = indexName & chrArray(index)
                Else
                    indexName = CStr(chrArray(index))
                End If
            End If
        Next

        ' With no digits, the function falls through and returns the Integer default, 0.
        If indexName.Length > 0 Then
            Return CInt(indexName)
        End If

    End Function
    ''' <summary>
    ''' Paints each grid cell covered by an appointment and tags it with StateWicId-Id. Grid row i
    ''' stands for mTimeSlices(i), so the grid rows must be in the same order as the slices.
    ''' </summary>
    Private Sub ColorCodeGridItems(ByVal appointmentListItems As WIC.Calendar.ScheduleListItems)
        Dim appointmentDay As WIC.Calendar.ScheduleListItem
        Dim columnIndex As Integer
        Dim columnDate As DataColumn
        Dim columnName As Integer
        Dim rowIndex As Integer

        For Each appointmentDay In appointmentListItems
            'To set the CacheID(StateWicID & "-" & Id) of the appointment in the tooltip instead of typedescription.
            columnName = 0

            ''Start Code  For Get Index Of column
            Dim ColIndex As Integer = GetColumnIndex(appointmentDay.Resourcename)

            ''End Code Get Index Of Column
            If appointmentDay.Time <> String.Empty Then
                ' A resource's first column is named by the resource name alone; later columns are
                ' the name followed by the column number, as looked up in the Else branch.
                If (appointmentDay.ResourceColumn = 1) Then
                    columnDate = mBuildDataTable.Columns(CStr(appointmentDay.Resourcename))
                    columnIndex = mBuildDataTable.Columns.IndexOf(columnDate)
                    For rowIndex = 0 To CType(mTimeSlices.Count - 1, Integer)
                        ' A row is covered when its slice time is at or after the appointment
                        ' start and before start plus duration. With slices 0815, 0830, 0845 and
                        ' 0900, a 0830 appointment of 30 minutes covers 0830 and 0845 but not
                        ' 0900.
                        If (CType(WIC.Common.Utilities.ConvertStringToTime(appointmentDay.Time), Date) <= CType(WIC.Common.Utilities.ConvertStringToTime(CStr(mTimeSlices(rowIndex)).Substring(0, 4)), Date)) And _
                       (CType(WIC.Common.Utilities.ConvertStringToTime(appointmentDay.Time), Date).AddMinutes(appointmentDay.Duration) > CType(WIC.Common.Utilities.ConvertStringToTime(CStr(mTimeSlices(rowIndex)).Substring(0, 4)), Date)) Then
                            ' Type descriptions are compared trimmed and upper-cased by prefix;
                            ' OTHER, GROUP and INDIVIDUAL get the same yellow as any unmatched
                            ' type.
                            If (appointmentDay.Typedescription.Trim.ToUpper.StartsWith("INITIAL")) Then
                                dgscheduleappts.Rows(rowIndex).Cells(columnIndex).Appearance.BackColor = Drawing.Color.Green
                                dgscheduleappts.Rows(rowIndex).Cells(columnIndex).Tag = CStr(appointmentDay.StateWicId & "-" & appointmentDay.Id)
                            ElseIf (appointmentDay.Typedescription.Trim.ToUpper.StartsWith("OTHER")) Or (appointmentDay.Typedescription.Trim.ToUpper.StartsWith("GROUP")) _
                                Or (appointmentDay.Typedescription.Trim.ToUpper.StartsWith("INDIVIDUAL")) Then
                                dgscheduleappts.Rows(rowIndex).Cells(columnIndex).Tag = CStr(appointmentDay.StateWicId & "-" & appointmentDay.Id)
                                dgscheduleappts.Rows(rowIndex).Cells(columnIndex).Appearance.BackColor = Drawing.Color.Yellow
                            ElseIf (appointmentDay.Typedescription.Trim.ToUpper.StartsWith("SUBSEQUENT")) Then
                                dgscheduleappts.Rows(rowIndex).Cells(columnIndex).Appearance.BackColor = Drawing.Color.Blue
                                dgscheduleappts.Rows(rowIndex).Cells(columnIndex).Tag = CStr(appointmentDay.StateWicId & "-" & appointmentDay.Id)
                            ElseIf (appointmentDay.Typedescription.Trim.ToUpper.StartsWith("MEDICAL")) Or (appointmentDay.Typedescription.Trim.ToUpper.StartsWith("MID")) Then
                                dgscheduleappts.Rows(rowIndex).Cells(columnIndex).Appearance.BackColor = Drawing.Color.Orange
                                dgscheduleappts.Rows(rowIndex).Cells(columnIndex).Tag = CStr(appointmentDay.StateWicId & "-" & appointmentDay.Id)
                            Else
                                dgscheduleappts.Rows(rowIndex).Cells(columnIndex).Tag = CStr(appointmentDay.StateWicId & "-" & appointmentDay.Id)
                                dgscheduleappts.Rows(rowIndex).Cells(columnIndex).Appearance.BackColor = Drawing.Color.Yellow
                            End If
                        End If
                    Next
                Else
                    ' Appointments in a resource's later columns are painted red whatever their
                    ' type.
                    For rowIndex = 0 To CType(mTimeSlices.Count - 1, Integer)
                        columnDate = mBuildDataTable.Columns(CStr(appointmentDay.Resourcename) + CStr(appointmentDay.ResourceColumn))
                        columnIndex = mBuildDataTable.Columns.IndexOf(columnDate)
                        If CType(WIC.Common.Utilities.ConvertStringToTime(appointmentDay.Time), Date) <= CType(WIC.Common.Utilities.ConvertStringToTime(CStr(mTimeSlices(rowIndex)).Substring(0, 4)), Date) And _
                        (CType(WIC.Common.Utilities.ConvertStringToTime(appointmentDay.Time), Date).AddMinutes(appointmentDay.Duration) > CType(WIC.Common.Utilities.ConvertStringToTime(CStr(mTimeSlices(rowIndex)).Substring(0, 4)), Date)) Then
                            dgscheduleappts.Rows(rowIndex).Cells(columnIndex).Tag = CStr(appointmentDay.StateWicId & "-" & appointmentDay.Id)
                            dgscheduleappts.Rows(rowIndex).Cells(columnIndex).Appearance.BackColor = CType(Drawing.Color.Red, Drawing.Color)
                        End If
                    Next
                End If
            End If
        Next
        columnName = columnName + 1
        ' Headers are reset after all cells are painted, using the captions in mBuildDataTable.
        ClearColumnName()

    End Sub

#End Region

End Class
End Namespace
