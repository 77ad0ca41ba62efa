' Builds a week-at-a-glance appointment grid for the selected clinic and keeps the clinic selector
' and clinic id in step with it. ShowWeekView fetches the Sunday-to-Saturday schedule items and
' resource schedules, derives time rows from business hours, and writes booked slots into
' mBuildDataTable. That table is bound to dgScheduleAppts with one column per "date-resource" key,
' grouped under date headers and shaded for availability. adjustDatesToZero snaps the loaded dates
' to midnight before business hours are searched. LoadClinic fills cboClinic with "id - name"
' entries, and ShowWeekView parses that text for its caption; mCurrentClinicId, mAppointmentInfo
' and mTimeSlices are the state these methods share.
Imports System.Text
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinGrid
Imports WIC.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Windows.Calendar
Partial Public Class frmAppointmentScheduling
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " New Month Display "
    ''' <summary>
    ''' Rebuilds mBuildDataTable from scratch on every call and rebinds it to the grid, so rows,
    ''' columns, groups and shading from the previous view are all replaced; the wait cursor is
    ''' restored in Finally even when an exception is rethrown.
    ''' </summary>
    Private Sub ShowWeekView()
        Dim SundayOfWeek As System.DateTime
        Dim _mainGridBand As UltraGridBand
        Dim _currentdataColumn As DataColumn
        Dim _firstDate As System.DateTime
        Dim _endDate As System.DateTime

        Dim currentDate As DateTime

        ClearHalo()
        Me.umvAppointmentCalendar.Refresh()
        currentDate = Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date
        Me.Cursor = Cursors.WaitCursor
        Dim _curdate As DateTime
        Dim _datafilters As Filters
        Dim _allApptListItems As WIC.Calendar.AppointmentListItems
        Dim _currentrow As DataRow
        Dim _resoureSchedules As WIC.Calendar.ResourceSchedules
        Dim _datesarray As ArrayList
        Dim _color As String
        Dim _rateitem As WIC.Utilities.ResponseRateListItem
        Dim _businesshour As WIC.Calendar.BusinessHour
        Dim _starttime As String
        Dim _endtime As String
        Dim _datapresent As String
        Dim _resourceschedule As WIC.Calendar.ResourceSchedule
        Dim _scheduleitem As WIC.Calendar.ScheduleListItem
        Dim _currentcolumncounter As Integer
        Dim _currentcolumn1 As UltraGridColumn
        Dim _currentcolumnkeyname As String

        Dim _starttime1 As DateTime
        Dim _endtime1 As DateTime
        Dim _scheduleitemtime As DateTime
        Dim _currentrowcounter1 As Integer
        Dim _resourceschedule1 As WIC.Calendar.ResourceSchedule
        Dim _currentcolumncounter1 As Integer
        Dim _currentcolumn2 As UltraGridColumn
        Dim _currentGroup As UltraGridGroup
        Try
            Dim _date As DateTime
            ' Weekday with Sunday as first day returns 1 for Sunday through 7 for Saturday, so
            ' adding (1 - weekday) days lands on that week's Sunday; for a Wednesday, Weekday
            ' returns 4 and the date moves back 3 days.
            _date = DateAdd("D", (Weekday(currentDate, Microsoft.VisualBasic.FirstDayOfWeek.Sunday) * -1) + 1, currentDate)
            ' Round-tripping through the short date string drops any time part, leaving Sunday at
            ' midnight.
            SundayOfWeek = CDate(_date.ToShortDateString)
            dgScheduleAppts.Width = 784
            dgScheduleAppts.BringToFront()
            mnuSchedule.Enabled = False
            ' Takes the clinic text after the first hyphen, so an "id - name" entry from
            ' LoadClinic yields the name; if there is no hyphen, IndexOf returns -1 and the whole
            ' text is used.
            dgScheduleAppts.Text = New StringBuilder(frmAppointmentScheduling.CaptionText).Append(cboClinic.Text.Substring(cboClinic.Text.IndexOf("-") + 1)).Append(" - ").Append("Week of " & SundayOfWeek.ToShortDateString).ToString
            If mInvokedBy = "Calendar" Then
                ' When opened from the calendar, the remembered selection becomes the Monday of
                ' the displayed week.
                mSelectedCalendarDate = SundayOfWeek.AddDays(1)
            End If

            mBuildDataTable = New DataTable

            'weekly view
            _firstDate = New DateTime(SundayOfWeek.Year, SundayOfWeek.Month, SundayOfWeek.Day, 0, 0, 0)
            ' The query window opens two hours before Sunday midnight, at 22:00 on the preceding
            ' Saturday, and closes at 23:59:59 on Saturday once six days are added below.
            _firstDate = _firstDate.AddHours(-2)
            _endDate = New DateTime(SundayOfWeek.Year, SundayOfWeek.Month, SundayOfWeek.Day, 23, 59, 59)
            _endDate = _endDate.AddDays(6)
            mAppointmentInfo.ScheduleListItems = ServiceAgents.Instance.CalendarServicesAgent.GetScheduleListItems(Me.mCurrentAgencyId, Me.mCurrentClinicId, _firstDate, _endDate)
            ' Normalises the loaded dates to midnight before the BusinessDate filters below
            ' compare them against the week bounds.
            Me.adjustDatesToZero()

            _datafilters = New Filters
            _datafilters.Add(New Filter("AgencyId", OperatorType.Equals, Me.mCurrentAgencyId), ComparerType.And)
            _datafilters.Add(New Filter("ClinicID", OperatorType.Equals, Me.mCurrentClinicId), ComparerType.And)
            _datafilters.Add(New Filter("BusinessDate", OperatorType.GreaterThanEqual, _firstDate), ComparerType.And)
            _datafilters.Add(New Filter("BusinessDate", OperatorType.LessThanEqual, _endDate), ComparerType.And)

            mBusinessHours = mAppointmentInfo.AppointmentMasters.BusinessHours.Search(_datafilters)

            ' Business hour times are compared as integers, for example 800 or 1730, and the loop
            ' keeps the earliest start and the latest end. A value of "0" means not set yet, so a
            ' StartTime of 0 is never kept as the minimum. For hours 800-1700 and 730-1630 the
            ' result is 730 to 1700.
            If mBusinessHours.Count > 0 Then
                _starttime = "0"
                _endtime = "0"
                For Each _businesshour In mBusinessHours
                    If CType(_starttime, Integer) = 0 Then
                        _starttime = _businesshour.StartTime.ToString
                    Else
                        If _businesshour.StartTime < CType(_starttime, Integer) Then
                            _starttime = _businesshour.StartTime.ToString
                        End If
                    End If
                    If CType(_endtime, Integer) = 0 Then
                        _endtime = _businesshour.EndTime.ToString
                    Else
                        If _businesshour.EndTime > CType(_endtime, Integer) Then
                            _endtime = _businesshour.EndTime.ToString
                        End If
                    End If
                Next
                ' mTimeSlices is only rebuilt when business hours exist; with none in the week it
                ' keeps whatever slices an earlier call left behind.
                Me.mTimeSlices.Clear()
                Me.GetTimeSlice(_starttime, _endtime, 0, mTimeSlices, "AM")
                ' When both bounds fall exactly on the hour, for example 800 and 1700, the final
                ' entry produced by GetTimeSlice is dropped.
                If CType(_starttime, Integer) Mod 100 = 0 And CType(_endtime, Integer) Mod 100 = 0 Then
                    Me.mTimeSlices.RemoveAt(Me.mTimeSlices.Count - 1)
                End If

            End If

            Me.SetMaximumColumnForResource(mAppointmentInfo.ScheduleListItems)
            mBuildDataTable.Columns.Add(New DataColumn("Time"))
            mBuildDataTable.Columns("Time").Caption = ""
            _allApptListItems = New WIC.Calendar.AppointmentListItems
            _rateitem = New WIC.Utilities.ResponseRateListItem
            _datafilters = New Filters

            _mainGridBand = dgScheduleAppts.DisplayLayout.Bands(0)
            _datesarray = New ArrayList

            _resoureSchedules = ServiceAgents.Instance.CalendarServicesAgent.GetResourceSchedules(mCurrentAgencyId, mCurrentClinicId, _firstDate, _endDate)


            ' Sorting by date before the loop means _datesarray collects dates in chronological
            ' order, so the date groups are also added left to right in that order.
            _resoureSchedules.Sort("AvailabilityDate", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            For Each _resourceschedule In _resoureSchedules
                _resourceschedule.ResourceName = Me.GetResourceName(_resourceschedule.AppointmentResourceId)
                _curdate = _resourceschedule.AvailabilityDate
                ' The column key is "shortdate-resourcename", and the same key is rebuilt later to
                ' place appointments and find available cells. The caption shows only the resource
                ' name because the date appears in the group header.
                _color = _curdate.ToShortDateString() & "-" & _resourceschedule.ResourceName
                ' Skips resources with an empty name and any repeat of an existing date-resource
                ' key. A date is therefore only added as a group once it has at least one named
                ' resource.
                If Not mBuildDataTable.Columns.Contains(_color) And _resourceschedule.ResourceName <> "" Then
                    _currentdataColumn = New DataColumn(_color)
                    _currentdataColumn.Caption = _resourceschedule.ResourceName
                    mBuildDataTable.Columns.Add(_currentdataColumn)

                    If _datesarray.IndexOf(_resourceschedule.AvailabilityDate.ToShortDateString) < 0 Then
                        _datesarray.Add(_resourceschedule.AvailabilityDate.ToShortDateString)
                    End If
                End If

            Next
            _mainGridBand.Groups.Clear()
            ' The "Time" group is only created when at least one resource column exists; it is
            ' pinned to the first visible position.
            If mBuildDataTable.Columns.Count > 1 Then
                _mainGridBand.Groups.Add("Time")
                _mainGridBand.Groups("Time").Header.VisiblePosition = 0
            End If
            For x As Integer = 0 To _datesarray.Count - 1

                ' Each group uses the date string as both its key and its caption, which is what
                ' the column-to-group mapping below looks up.
                _mainGridBand.Groups.Add(_datesarray(x), _datesarray(x))

            Next

            _currentcolumncounter = 0

            If mBuildDataTable.Rows.Count > 0 Then mBuildDataTable.Rows.Clear()
            If mBuildDataTable.Columns.Count > 1 Then
                ' One row per time slice, with the first four characters of the slice string
                ' converted to the row's time label.
                For z As Integer = 0 To mTimeSlices.Count - 1
                    _currentrow = Me.mBuildDataTable.NewRow
                    _currentrow("Time") = WIC.Common.Utilities.ConvertStringToTime(CType(mTimeSlices.Item(z), String).Substring(0, 4))
                    mBuildDataTable.Rows.Add(_currentrow)
                Next

                btnOK.Enabled = True
            Else
                ' With no resource columns, the table is left with no columns or rows, and OK is
                ' disabled so nothing can be picked from an empty week.
                mBuildDataTable.Columns.Remove("Time")
                btnOK.Enabled = False
            End If
            For Each _scheduleitem In mAppointmentInfo.ScheduleListItems
                ' Only items that have a time and are scheduled on or after today's midnight are
                ' placed; earlier days of the week stay blank.
                If _scheduleitem.Time <> String.Empty And _scheduleitem.ScheduledDateTime >= DateTime.Today Then
                    For _currentrowCounter As Integer = 0 To mTimeSlices.Count - 1
                        _currentrow = mBuildDataTable.Rows(_currentrowCounter)
                        _starttime1 = CType(WIC.Common.Utilities.ConvertStringToTime(_scheduleitem.Time), DateTime)
                        _endtime1 = CType(WIC.Common.Utilities.ConvertStringToTime(CType(mTimeSlices.Item(_currentrowCounter), String).Substring(0, 4)), DateTime)
                        _scheduleitemtime = CType(WIC.Common.Utilities.ConvertStringToTime(_scheduleitem.Time), DateTime)
                        ' The first row whose slice time is at or after the item start and before
                        ' start plus duration receives the text. For an item at 0900 lasting 30
                        ' minutes, with slices 0830, 0845 and 0900, the 0900 row is chosen. Exit
                        ' For stops after that row, so later slices the item also covers stay
                        ' empty.
                        If _starttime1 <= _endtime1 And _scheduleitemtime.AddMinutes(_scheduleitem.Duration) > _endtime1 Then

                            ' Participant appointments read "Member(status){type}"; items without
                            ' a status, and all "Group Nutrition" items, show the group topic
                            ' instead.
                            If _scheduleitem.WicStatus.Length > 0 And _scheduleitem.Typedescription.ToString() <> "Group Nutrition" Then
                                _currentrow(_scheduleitem.ScheduledDateTime.ToShortDateString() & "-" & _scheduleitem.Resourcename) = New StringBuilder(_scheduleitem.MemberName).Append("(" & _scheduleitem.WicStatus & ")").Append("{" & _scheduleitem.Typedescription & "}").ToString()
                            Else
                                _currentrow(_scheduleitem.ScheduledDateTime.ToShortDateString() & "-" & _scheduleitem.Resourcename) = _scheduleitem.GroupTopic.ToString()
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next

            _currentcolumncounter += 1

            mBuildDataTable.DefaultView.AllowDelete = False

            dgScheduleAppts.DataSource = mBuildDataTable
            dgScheduleAppts.Refresh()
            If mBuildDataTable.Rows.Count > 0 Then
                ' Activates the first resource cell, index 1, because cell 0 is the time column.
                dgScheduleAppts.Rows(0).Cells(1).Activate()
            End If
            If _mainGridBand.Columns.Count > 0 Then
                _mainGridBand.Groups("Time").Columns.Add(_mainGridBand.Columns("Time"))
            End If
            For Each _currentcolumn1 In _mainGridBand.Columns

                If _currentcolumn1.Key.ToString() <> "Time" Then
                    ' The group key is the column key up to its first hyphen, which is the short
                    ' date. This depends on the short date string itself containing no hyphen.
                    _currentcolumnkeyname = _currentcolumn1.Key.Substring(0, _currentcolumn1.Key.IndexOf("-"))
                    _mainGridBand.Groups(_currentcolumnkeyname).Columns.Add(_currentcolumn1)
                End If

            Next
            If dgScheduleAppts.Rows.Count > 0 Then
                ' Every column except index 0, the time column, is first painted gray; available
                ' slots are then repainted white below.
                For _currentcolumncounter = 0 To dgScheduleAppts.DisplayLayout.Bands(0).Columns.Count - 1
                    If _currentcolumncounter <> 0 Then
                        dgScheduleAppts.DisplayLayout.Bands(0).Columns(_currentcolumncounter).CellAppearance.BackColor = Color.Gray
                    End If
                Next
                ' For each resource schedule from today on, the cells in its matching
                ' date-resource column turn white where the slice time is at or after StartTime
                ' and before EndTime. With 0800 to 1200, the 1145 row turns white and the 1200 row
                ' stays gray.
                For Each _resourceschedule1 In _resoureSchedules
                    If _resourceschedule1.AvailabilityDate >= DateTime.Today Then
                        For _currentcolumncounter1 = 1 To dgScheduleAppts.Rows(0).Cells.Count - 1


                            For _currentrowcounter1 = 0 To mTimeSlices.Count - 1
                                _datapresent = dgScheduleAppts.Rows(0).Cells(_currentcolumncounter1).Column.Key
                                Select Case _datapresent
                                    Case _resourceschedule1.AvailabilityDate.ToShortDateString() & "-" & _resourceschedule1.ResourceName

                                        If Not _resourceschedule1 Is Nothing Then
                                            _starttime1 = CType(WIC.Common.Utilities.ConvertStringToTime(_resourceschedule1.StartTime), DateTime)
                                            _endtime1 = CType(WIC.Common.Utilities.ConvertStringToTime(CType(mTimeSlices.Item(_currentrowcounter1), String).Substring(0, 4)), DateTime)
                                            _scheduleitemtime = CType(WIC.Common.Utilities.ConvertStringToTime(_resourceschedule1.EndTime), DateTime)
                                            If _starttime1 <= _endtime1 And _scheduleitemtime > _endtime1 Then
                                                dgScheduleAppts.Rows(_currentrowcounter1).Cells(_currentcolumncounter1).Appearance.BackColor = Color.White
                                            End If
                                        End If
                                End Select
                            Next
                        Next
                    End If
                Next

            End If

            ' The grid is display-only, so cell edits cannot write back into mBuildDataTable.
            dgScheduleAppts.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False

            If dgScheduleAppts.DisplayLayout.Bands(0).Columns.Count > 0 Then
                For Each _currentcolumn2 In dgScheduleAppts.DisplayLayout.Bands(0).Columns
                    _currentcolumn2.Width = 45
                    If _currentcolumn2.Key = "Time" Then
                        ' The time column is wider and fixed, so it stays visible while the many
                        ' 45-pixel resource columns scroll.
                        _currentcolumn2.Header.Fixed = True
                        _currentcolumn2.Width = 60
                    End If
                    _currentcolumn2.Header.FixedHeaderIndicator = Infragistics.Win.UltraWinGrid.FixedHeaderIndicator.Button
                    ' Headers are disabled so they cannot be clicked, and ForeColorDisabled keeps
                    ' their text black instead of the greyed disabled look.
                    _currentcolumn2.Header.Enabled = False
                    _currentcolumn2.Header.Appearance.ForeColorDisabled = Color.Black

                Next
                For Each _currentGroup In dgScheduleAppts.DisplayLayout.Bands(0).Groups
                    _currentGroup.Header.FixedHeaderIndicator = Infragistics.Win.UltraWinGrid.FixedHeaderIndicator.Button
                    _currentGroup.Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                    _currentGroup.Header.Enabled = False
                    _currentGroup.Header.Appearance.ForeColorDisabled = Color.Black
                Next

            End If
            If mAppointmentInfo.ScheduleListItems.Count > 0 Then
                ' Runs after the gray and white availability shading has been applied, and only
                ' when the week has schedule items.
                ColorCodeWeeklyGridItems(mAppointmentInfo.ScheduleListItems)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites, in place, the dates of business days, business hours, holidays, resource schedules
    ''' and schedule list items held in mAppointmentInfo, each through adjustDateToZero; any
    ''' collection that is Nothing is skipped.
    ''' </summary>
    Private Sub adjustDatesToZero()
        With Me.mAppointmentInfo
            If Not .AppointmentMasters.BusinessDays Is Nothing Then
                For x As Integer = 0 To .AppointmentMasters.BusinessDays.Count - 1
                    .AppointmentMasters.BusinessDays.Item(x).BusinessDate = Me.adjustDateToZero(.AppointmentMasters.BusinessDays.Item(x).BusinessDate)
                Next
            End If
            If Not .AppointmentMasters.BusinessHours Is Nothing Then
                For x As Integer = 0 To .AppointmentMasters.BusinessHours.Count - 1
                    .AppointmentMasters.BusinessHours.Item(x).BusinessDate = Me.adjustDateToZero(.AppointmentMasters.BusinessHours.Item(x).BusinessDate)
                Next
            End If
            If Not .AppointmentMasters.Holidays Is Nothing Then
                For x As Integer = 0 To .AppointmentMasters.Holidays.Count - 1
                    .AppointmentMasters.Holidays.Item(x).HolidayDate = Me.adjustDateToZero(.AppointmentMasters.Holidays.Item(x).HolidayDate)
                Next
            End If
            If Not .AppointmentMasters.ResourceSchedules Is Nothing Then
                For x As Integer = 0 To .AppointmentMasters.ResourceSchedules.Count - 1
                    .AppointmentMasters.ResourceSchedules.Item(x).AvailabilityDate = Me.adjustDateToZero(.AppointmentMasters.ResourceSchedules.Item(x).AvailabilityDate)
                Next
            End If
            If Not .ScheduleListItems Is Nothing Then
                For x As Integer = 0 To .ScheduleListItems.Count - 1
                    .ScheduleListItems.Item(x).Date = Me.adjustDateToZero(.ScheduleListItems.Item(x).Date)
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Moves a time to the nearest midnight by its hour alone: after 12 it is pushed forward to the
    ''' next day, and at 12 or earlier it is pulled back to the same day. 22:00 gets +2 hours and
    ''' becomes 00:00 the next day, while 05:00 gets -5 and becomes 00:00 the same day. Minutes and
    ''' seconds are left as they are, and an hour of 0 is returned unchanged.
    ''' </summary>
    Private Function adjustDateToZero(ByVal dt As DateTime) As DateTime
        If dt.Hour <> 0 Then
            Dim _hour As Integer
            If dt.Hour > 12 Then
                _hour = 24 - dt.Hour
            Else
                _hour = 0 - dt.Hour
            End If
            dt = dt.AddHours(_hour)
        End If
        Return dt
    End Function
#End Region

    ''' <summary>
    ''' Runs only while the handler is attached, which LoadClinic suspends during binding. A real
    ''' selection stores the new clinic id, refreshes the calendar and loads masters for the
    ''' calendar's full date range. It then shows them and presets the duration from the first
    ''' default matching the appointment type, agency and clinic.
    ''' </summary>
    Private Sub cboClinic_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClinic.SelectedIndexChanged
        Dim _masterFilters As Filters
        Dim _defaultDurations As WIC.Calendar.DefaultDurations

        Me.Cursor = Cursors.WaitCursor
        Try
            If Me.cboClinic.SelectedIndex <> -1 Then
                Me.mCurrentClinicId = CType(Me.cboClinic.SelectedValue, String)
                Me.RefreshCalendarandControls()
                Me.mAppointmentInfo.AppointmentMasters = ServiceAgents.Instance.CalendarServicesAgent.getAppointmentMasters(Me.mCurrentAgencyId, Me.mCurrentClinicId, Me.mHouseholdId, Me.umvAppointmentCalendar.CalendarInfo.MinDate, Me.umvAppointmentCalendar.CalendarInfo.MaxDate)
                Me.ShowAppointmentMasters(Me.mAppointmentInfo.AppointmentMasters)
                Me.ShowAppointmentListItems()
                _masterFilters = New Filters

                _masterFilters.Add(New Filter("AppointmentTypeId", OperatorType.Equals, Me.cboApptType.SelectedValue), ComparerType.And)
                _masterFilters.Add(New Filter("AgencyID", OperatorType.Equals, Me.mCurrentAgencyId), ComparerType.And)
                _masterFilters.Add(New Filter("ClinicId", OperatorType.Equals, Me.cboClinic.SelectedValue), ComparerType.And)


                _defaultDurations = New WIC.Calendar.DefaultDurations
                _defaultDurations = CType(Me.mDefaultDurations.Search(_masterFilters), WIC.Calendar.DefaultDurations)
                If _defaultDurations.Count > 0 Then
                    Me.cboDuration.Text = _defaultDurations.Item(0).Duration
                End If
            End If

            ' Masters are fetched again whether or not a clinic is selected, so the business-day
            ' colouring and calendar update below always use data for the current
            ' mCurrentClinicId.
            mAppointmentInfo.AppointmentMasters = ServiceAgents.Instance.CalendarServicesAgent.getAppointmentMasters(Me.mCurrentAgencyId, Me.mCurrentClinicId, Me.mHouseholdId, Me.umvAppointmentCalendar.CalendarInfo.MinDate, Me.umvAppointmentCalendar.CalendarInfo.MaxDate)

            Me.ColorBusinessDay(Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date, Me.mAppointmentInfo.AppointmentMasters)
            Me.EnableNotes()
            ' The first displayed month is rebuilt as a "month/01/year" string and parsed with
            ' CDate, so the parse follows the current culture's date order.
            Me.UpdateCalendar(mAppointmentInfo.AppointmentMasters, CDate(Me.umvAppointmentCalendar.FirstMonth.MonthNumber.ToString() & "/01/" & Me.umvAppointmentCalendar.FirstMonth.Year.YearNumber.ToString()))
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Looks up a WIC status code in the locally cached WicStatus table and returns the Description
    ''' of the first match; when nothing matches, the function ends without a Return and yields
    ''' Nothing.
    ''' </summary>
    Private Function GetWicCategoryDescription(ByVal wiccategory As String) As String
        Dim _wicStatuses As New WIC.Common.WicStatuses
        Dim _masterFilters As Filters
        Dim _cachedData As WIC.LocalCache.LocalReferenceData


        Try

            _masterFilters = New Filters
            _masterFilters.Add(New Filter("WICSTATUS", OperatorType.Equals, wiccategory), ComparerType.And)
            _cachedData = New WIC.LocalCache.LocalReferenceData
            _cachedData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.WicStatus, WIC.Common.Mapping.WicStatusMapping.GetMappings, _wicStatuses, _masterFilters, False)
            If Not _wicStatuses Is Nothing AndAlso _wicStatuses.Count > 0 Then
                Return _wicStatuses(0).Description
            End If
        Catch ex As Exception
            Throw ex
        Finally
            _wicStatuses = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fills cboClinic with the agency's service sites from the local cache.
    ''' </summary>
    Private Sub LoadClinic()
        Dim _filters As Filters
        Dim _cachedData As WIC.LocalCache.LocalReferenceData
        Dim _serviceSites As New WIC.Utilities.ServiceSites
        Dim _tmpserviceSites As WIC.Utilities.ServiceSites
        Dim _serviceSite As WIC.Utilities.ServiceSite
        Dim _text As StringBuilder
        Try
            ' Detaching the handler keeps the DataSource binding and the SelectedValue assignment
            ' from triggering a full clinic reload; it is reattached only after a successful load.
            RemoveHandler cboClinic.SelectedIndexChanged, AddressOf cboClinic_SelectedIndexChanged
            _cachedData = New WIC.LocalCache.LocalReferenceData
            _tmpserviceSites = New WIC.Utilities.ServiceSites
            _cachedData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, _tmpserviceSites, Nothing, False)
            _filters = New Filters
            _filters.Add(New Filter("AgencyId", OperatorType.Equals, mCurrentAgencyId), ComparerType.And)
            _serviceSites = CType(_tmpserviceSites.Search(_filters), WIC.Utilities.ServiceSites)

            _cachedData = Nothing
            _filters = Nothing
            If _serviceSites.Count > 0 Then
                For Each _serviceSite In _serviceSites
                    ' Each site's Name is overwritten with "id - name", which the combo displays
                    ' and which ShowWeekView splits at the hyphen for its caption.
                    _text = New StringBuilder
                    With _text
                        .Append(_serviceSite.ServiceSiteId)
                        .Append(" - ")
                        .Append(_serviceSite.Name)
                    End With
                    _serviceSite.Name = _text.ToString
                    _text = Nothing
                Next
                With cboClinic
                    ' A fresh BindingContext gives the combo its own position manager for this
                    ' list, separate from other controls bound on the form.
                    .BindingContext = New System.Windows.Forms.BindingContext
                    .DataSource = _serviceSites
                    .ValueMember = "ServiceSiteId"
                    .DisplayMember = "Name"
                End With
                ' Selects the current clinic without reloading. If no sites match the agency, the
                ' combo keeps its previous contents.
                cboClinic.SelectedValue = CType(Me.mCurrentClinicId, String)

            End If
            AddHandler cboClinic.SelectedIndexChanged, AddressOf cboClinic_SelectedIndexChanged
        Catch ex As Exception

            Throw ex
        Finally
            _serviceSites = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Replaces mCurrentClinicId with the clinic recorded on the member fetched by mStateWicId. It
    ''' only changes the field, so callers must reload the clinic view themselves.
    ''' </summary>
    Private Sub SetMemberClinic()
        Dim _currentmember As New WIC.Participant.Member
        Try
            _currentmember = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(mStateWicId)
            If Not _currentmember.ClinicId.Equals(Me.mCurrentClinicId) Then
                Me.mCurrentClinicId = _currentmember.ClinicId
            End If
        Catch ex As Exception
            Throw ex
        Finally
            _currentmember = Nothing
        End Try
    End Sub

End Class
End Namespace
