#Region " Imports "

Imports System.Collections
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule
Imports DRALENIA
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports System.Text
Imports System.Drawing
Imports WIC.Calendar

#End Region


Namespace WIC.Windows.Calendar
    Partial Public Class frmAppointmentScheduling
        Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region " ENUMS "
#End Region

#Region " FIELDS "


#End Region

#Region " CONSTANTS "
#End Region

#Region " PROPERTIES "
#End Region

#Region " CONSTRUCTION AND CLEAN UP "
#End Region

#Region "PRIVATE METHODS "
#Region "ShowAppointmentListItems"
        ''' <summary>
        ''' Rebuilds the grid for the active calendar day. Rows come from the time slices of the
        ''' clinic's business hours, columns come from each resource's column count, and available
        ''' slots are shown in white.
        ''' </summary>
        Private Sub ShowAppointmentListItems()

            Dim mColumnFilters As DRALENIA.BPDS.DataAccess.Filters
            Dim dateCurrentActiveDate As DateTime
            'defect no. 1796
            'refresh the calendar every time the list is built
            umvAppointmentCalendar.Refresh()
            'End of defect no.1796
            dateCurrentActiveDate = umvAppointmentCalendar.CalendarInfo.ActiveDay.Date

            ' Set the clinic name as title of the header
            dgscheduleappts.Text = New StringBuilder(CaptionText).Append(cboClinic.Text.Substring(cboClinic.Text.IndexOf("-") + 1)).Append(" - ").Append(umvAppointmentCalendar.CalendarInfo.ActiveDay.Date.ToShortDateString()).ToString()

            'set the default date, when the user first comes in
            'or nothing on calendar has been selected
            If mInvokedBy = "Calendar" Then
                ' The selected date follows the calendar only when the form was invoked from the
                ' calendar.
                mSelectedCalendarDate = dateCurrentActiveDate
            End If

            'The DataTable's whose DataView is set onto
            'the DataGrid within this agency
            mBuildDataTable = New DataTable

            ' Initialize the Date Time Filters
            Dim dateEndTime As Date
            Dim mEndTimeFilters As BPDS.DataAccess.Filters

            ' Remove the difference between the system time and standard time
            ' because the business date in the schedule listitems table is just the date, time is set to 00:00:00
            Dim dateComparisionStartTime = New Date(dateCurrentActiveDate.Year, dateCurrentActiveDate.Month, dateCurrentActiveDate.Day, 0, 0, 0)
            ' The query window starts at 22:00 on the previous day rather than at midnight; the filter
            ' below trims both bounds again.
            dateComparisionStartTime = dateComparisionStartTime.AddHours(-2) ' when system time is different from standard time
            dateEndTime = New Date(dateCurrentActiveDate.Year, dateCurrentActiveDate.Month, dateCurrentActiveDate.Day, 23, 59, 59)

            ' Pick the ScheduleListItems with appropriate date range
            mAppointmentInfo.ScheduleListItems = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetScheduleListItems(mCurrentAgencyId, mCurrentClinicId, dateComparisionStartTime, dateEndTime)


            If dateEndTime <> Date.MinValue Then
                ' Filter  record objects for end Date
                mEndTimeFilters = New BPDS.DataAccess.Filters
                ' Keeps only items dated from 22:00 of the previous day to 23:59:59 of the active day.
                mEndTimeFilters.Add(New BPDS.DataAccess.Filter("Date", BPDS.DataAccess.OperatorType.GreaterThanOrEqual, dateComparisionStartTime))
                mEndTimeFilters.Add(New BPDS.DataAccess.Filter("Date", BPDS.DataAccess.OperatorType.LessThanOrEqual, dateEndTime))
                mAppointmentInfo.ScheduleListItems = CType(mAppointmentInfo.ScheduleListItems.Search(mEndTimeFilters), ScheduleListItems)
            End If

            'Used to find the business hours for the clinic
            adjustDatesToZero()
            Dim mGetBusinessHoursFilters As New BPDS.DataAccess.Filters
            mGetBusinessHoursFilters.Add(New BPDS.DataAccess.Filter("AgencyId", BPDS.DataAccess.OperatorType.Equal, mCurrentAgencyId))
            mGetBusinessHoursFilters.Add(New BPDS.DataAccess.Filter("ClinicID", BPDS.DataAccess.OperatorType.Equal, mCurrentClinicId))
            mGetBusinessHoursFilters.Add(New BPDS.DataAccess.Filter("BusinessDate", BPDS.DataAccess.OperatorType.GreaterThanOrEqual, dateComparisionStartTime))
            mGetBusinessHoursFilters.Add(New BPDS.DataAccess.Filter("BusinessDate", BPDS.DataAccess.OperatorType.LessThanOrEqual, dateEndTime))
            'end get business hours

            'get the business hours for this clinic between
            'the start date and end date
            mBusinessHours = CType(mAppointmentInfo.AppointmentMasters.BusinessHours.Search(mGetBusinessHoursFilters), BusinessHours)

            Dim mBusinessHour As BusinessHour

            Dim startTime As String = "0"
            Dim endTime As String = "0"
            Dim newColumn As DataColumn

            ' When no business hours match, mTimeSlices is emptied so that no time rows are
            ' shown.
            If mBusinessHours.Count > 0 Then ' If business hours are Present
                For Each mBusinessHour In mBusinessHours
                    ' first time through the array is set
                    If CInt(startTime) = 0 Then
                        startTime = mBusinessHour.StartTime.ToString
                    ElseIf mBusinessHour.StartTime < CInt(startTime) Then
                        ' set the start time to beginning of earliest business hour in list
                        startTime = mBusinessHour.StartTime.ToString
                    End If
                    ' don't need to check for greater first time
                    ' through the array is set
                    If CInt(endTime) = 0 Then
                        endTime = mBusinessHour.EndTime.ToString
                    ElseIf mBusinessHour.EndTime > CInt(endTime) Then
                        ' set the end time to end of latest business hour in list
                        endTime = mBusinessHour.EndTime.ToString
                    End If
                Next
                ' The list is a field that is reused on every build, so it is cleared before
                ' refilling.
                mTimeSlices.Clear()
                GetTimeSlice(startTime, endTime, 0, mTimeSlices, "AM")

                ' Substring(2, 2) needs both strings to be at least four characters long.
                ' RemoveAt(Count - 1) needs at least one slice, or it throws.
                If startTime.Substring(2, 2) = "00" And endTime.Substring(2, 2) = "00" Then
                    'if there is no apppointment scheduled adjustment required
                    mTimeSlices.RemoveAt(mTimeSlices.Count - 1)
                End If

            Else
                mTimeSlices.Clear()
            End If 'End of BusinessHours check

            Try

                ' Clearing first stops resources from a previously shown day from adding columns.
                ' Each row is read for ResourceID, ResourceName and Columns.
                mResourceMember.Rows.Clear()
                SetMaximumColumnForResource(mAppointmentInfo.ScheduleListItems)

                ' Time is added first so that it is column 0. Later code skips index 0 and
                ' activates Cells(1) on that basis.
                mBuildDataTable.Columns.Add(New DataColumn("Time"))

                Dim mAppointmentListItems As New AppointmentListItems
                Dim mResponseRateListItem As New Utilities.ResponseRateListItem
                mColumnFilters = New DRALENIA.BPDS.DataAccess.Filters
                Dim dRow As DataRow
                Dim counter As Integer
                For Each dRow In mResourceMember.Rows
                    ' The first column of a resource is named after the resource. Extra columns
                    ' get the column number appended, for example "Lab", "Lab2", "Lab3". The
                    ' caption stays the plain name in every case.
                    For columnCreationCounter As Integer = 1 To CInt(dRow.Item("Columns")) Step 1
                        mColumnFilters = New BPDS.DataAccess.Filters
                        mColumnFilters.Add(New BPDS.DataAccess.Filter("AppointmentResourceId", BPDS.DataAccess.OperatorType.Equal, dRow.Item("ResourceID")))

                        If mAppointmentInfo.ScheduleListItems.Contains(mColumnFilters) Then
                            mColumnFilters.Add(New BPDS.DataAccess.Filter("ResourceColumn", BPDS.DataAccess.OperatorType.Equal, columnCreationCounter))
                            If mAppointmentInfo.ScheduleListItems.Contains(mColumnFilters) Then
                                If columnCreationCounter = 1 Then
                                    ' The Contains check stops two resources with the same name
                                    ' from adding a duplicate column, which DataTable would
                                    ' reject. Such resources then share one column.
                                    If Not mBuildDataTable.Columns.Contains(CStr(dRow.Item("ResourceName"))) Then
                                        newColumn = New DataColumn(CStr(dRow.Item("ResourceName")))
                                        newColumn.Caption = CStr(dRow.Item("ResourceName"))
                                        mBuildDataTable.Columns.Add(newColumn)
                                    End If
                                Else
                                    If Not mBuildDataTable.Columns.Contains(CStr(dRow.Item("ResourceName") & columnCreationCounter)) Then
                                        newColumn = New DataColumn(CStr(dRow.Item("ResourceName") & columnCreationCounter))
                                        newColumn.Caption = CStr(dRow.Item("ResourceName"))
                                        mBuildDataTable.Columns.Add(newColumn)
                                    End If
                                End If
                            End If
                        Else
                            If columnCreationCounter = 1 Then
                                If Not mBuildDataTable.Columns.Contains(CStr(dRow.Item("ResourceName"))) Then
                                    newColumn = New DataColumn(CStr(dRow.Item("ResourceName")))
                                    newColumn.Caption = CStr(dRow.Item("ResourceName"))
                                    mBuildDataTable.Columns.Add(newColumn)
                                End If
                            Else
                                If Not mBuildDataTable.Columns.Contains(CStr(dRow.Item("ResourceName") & columnCreationCounter)) Then
                                    newColumn = New DataColumn(CStr(dRow.Item("ResourceName") & columnCreationCounter))
                                    newColumn.Caption = CStr(dRow.Item("ResourceName"))
                                    mBuildDataTable.Columns.Add(newColumn)
                                End If
                            End If
                        End If
                    Next columnCreationCounter

                Next dRow
                ' creates columns in datatable with names

                ' add rows to data table

                counter = 0

                If mBuildDataTable.Rows.Count > 0 Then
                    mBuildDataTable.Rows.Clear()
                End If 'rows

                Dim tRow As DataRow
                ' More than one column means there is at least one resource column besides Time.
                ' Without one, no rows are built and OK stays disabled.
                If mBuildDataTable.Columns.Count > 1 Then
                    ' Create DataTable with only time and blank columns
                    For rowCounter As Integer = 0 To mTimeSlices.Count - 1

                        tRow = mBuildDataTable.NewRow
                        ' The first four characters of each slice hold its start time in hhmm
                        ' form.
                        tRow("Time") = WIC.Common.Utilities.ConvertStringToTime(CStr(mTimeSlices.Item(rowCounter)).Substring(0, 4))
                        mBuildDataTable.Rows.Add(tRow)

                    Next rowCounter
                    ' Enable the "OK" button so that the calendardates selected in teh monthdview calendar could be persisted
                    btnOK.Enabled = True
                Else
                    mBuildDataTable.Columns.Remove("Time")
                    btnOK.Enabled = False
                End If


                Dim tScheduleListItem As ScheduleListItem
                For Each tScheduleListItem In mAppointmentInfo.ScheduleListItems
                    If tScheduleListItem.Time <> String.Empty Then
                        'This loop to locate row which to put the info
                        For rowCounter As Integer = 0 To mTimeSlices.Count - 1
                            tRow = mBuildDataTable.Rows(rowCounter)
                            ' A slot is filled when the item starts at or before the slot start
                            ' and ends after it. For example, an item at 09:00 with Duration 30
                            ' matches a slot starting 09:00 but not one starting 09:30.
                            If CDate(WIC.Common.Utilities.ConvertStringToTime(tScheduleListItem.Time)) <= CDate(WIC.Common.Utilities.ConvertStringToTime(CStr(mTimeSlices.Item(rowCounter)).Substring(0, 4))) And CDate(WIC.Common.Utilities.ConvertStringToTime(tScheduleListItem.Time)).AddMinutes(tScheduleListItem.Duration) > CDate((WIC.Common.Utilities.ConvertStringToTime(CStr(mTimeSlices.Item(rowCounter)).Substring(0, 4)))) Then
                                'Create Member Name with WIC Status and Appt Type
                                If tScheduleListItem.ResourceColumn = 1 Then
                                    ' if this is not a group column
                                    If tScheduleListItem.WicStatus.Length > 0 And (Not tScheduleListItem.Typedescription.ToString() = "Group Nutrition") Then
                                        ' The cell text has the form Name(Status){Type}. Group
                                        ' Nutrition items, or items with an empty status, show the
                                        ' group topic instead.
                                        tRow(tScheduleListItem.Resourcename) = New StringBuilder(tScheduleListItem.MemberName).Append("(" & tScheduleListItem.WicStatus & ")").Append("{" & tScheduleListItem.Typedescription & "}").ToString()
                                    Else
                                        ' this is for the group column, don't display thte group information in the cell
                                        ' ,instead display the topic in the cell.
                                        tRow(tScheduleListItem.Resourcename) = tScheduleListItem.GroupTopic.ToString()
                                    End If
                                Else
                                    ' if this is a group column
                                    ' If the resource is not group
                                    If tScheduleListItem.WicStatus.Length > 0 And (Not tScheduleListItem.Typedescription.ToString() = "Group Nutrition") Then
                                        ' The key is built as resource name plus column number,
                                        ' for example "Lab" & 2 = "Lab2", and must match the
                                        ' column name created for that resource column.
                                        tRow(tScheduleListItem.Resourcename & tScheduleListItem.ResourceColumn) = New StringBuilder(tScheduleListItem.MemberName).Append("(" & tScheduleListItem.WicStatus & ")").Append("{" & tScheduleListItem.Typedescription & "}").ToString()
                                    Else
                                        tRow(tScheduleListItem.Resourcename & tScheduleListItem.ResourceColumn) = tScheduleListItem.GroupTopic.ToString()
                                    End If
                                End If
                                ' Exit For stops at the first matching slot, so each item's text
                                ' is written into one row only, even when its duration spans
                                ' several slots.
                                Exit For
                            End If
                        Next rowCounter
                    End If
                Next tScheduleListItem


                counter += 1
                mBuildDataTable.DefaultView.AllowDelete = False

                ' Binding happens after all rows are filled, so the grid shows the complete table.
                dgscheduleappts.DataSource = mBuildDataTable
                dgscheduleappts.Refresh()

                If mBuildDataTable.Rows.Count > 0 Then
                    ' Cell 1 is the first resource column, because Time occupies cell 0.
                    dgscheduleappts.Rows(0).Cells(1).Activate()
                End If


                Dim tResourceSchedule As ResourceSchedule
                Dim tResourceSchedules As New ResourceSchedules
                Dim tResourceNames As AppointmentResources

                Dim tstartDateTime As DateTime
                Dim tEndDateTime As DateTime
                Dim startTimeScheduler As DateTime
                Dim columnHeader As String

                If dgscheduleappts.Rows.Count > 0 Then
                    mColumnFilters = New BPDS.DataAccess.Filters
                    ' Availability is matched on the exact active date.
                    mColumnFilters.Add(New BPDS.DataAccess.Filter("AvailabilityDate", BPDS.DataAccess.OperatorType.Equal, umvAppointmentCalendar.CalendarInfo.ActiveDay.Date))
                    tResourceSchedules = CType((mAppointmentInfo.AppointmentMasters.ResourceSchedules.Search(mColumnFilters)), ResourceSchedules)

                    ' Every column except Time is greyed first, so that only the slots marked
                    ' white below show as available. Reversing these two steps would hide
                    ' availability.
                    For columnCounter As Integer = 0 To dgscheduleappts.DisplayLayout.Bands(0).Columns.Count - 1 Step 1
                        If columnCounter <> 0 Then
                            dgscheduleappts.DisplayLayout.Bands(0).Columns(columnCounter).CellAppearance.BackColor = Color.Gray
                        End If
                    Next columnCounter

                    For Each tResourceSchedule In tResourceSchedules

                        mColumnFilters = New BPDS.DataAccess.Filters
                        mColumnFilters.Add(New BPDS.DataAccess.Filter("AppointmentResourceId", BPDS.DataAccess.OperatorType.Equal, tResourceSchedule.AppointmentResourceId))
                        tResourceNames = CType(mResourceNames.Search(mColumnFilters), AppointmentResources)
                        If tResourceNames.Count > 0 Then
                            tResourceSchedule.ResourceName = tResourceNames.Item(0).Name
                        End If

                        For columnCounter As Integer = 1 To dgscheduleappts.Rows(0).Cells.Count - 1

                            For rowCounter As Integer = 0 To mTimeSlices.Count - 1

                                'get the hours  getall the  column data in loop
                                columnHeader = dgscheduleappts.Rows(0).Cells(columnCounter).Column.Header.Caption
                                If columnHeader = "" Then
                                    columnHeader = dgscheduleappts.Rows(0).Cells(columnCounter).Column.Key
                                    ' Drops one trailing character from the key to remove the
                                    ' column number suffix, for example "Lab2" becomes "Lab".
                                    columnHeader = columnHeader.Remove(Len(columnHeader) - 1, 1)
                                End If


                                If columnHeader = tResourceSchedule.ResourceName Then

                                    If Not tResourceSchedule Is Nothing Then

                                        tstartDateTime = CDate(WIC.Common.Utilities.ConvertStringToTime(tResourceSchedule.StartTime))
                                        startTimeScheduler = CDate(WIC.Common.Utilities.ConvertStringToTime(CStr(mTimeSlices.Item(rowCounter)).Substring(0, 4)))

                                        tEndDateTime = CDate(WIC.Common.Utilities.ConvertStringToTime(tResourceSchedule.EndTime))

                                        ' A slot is available when its start lies in the half-open
                                        ' range from the schedule's StartTime up to, but not
                                        ' including, its EndTime.
                                        If tstartDateTime <= startTimeScheduler And tEndDateTime > startTimeScheduler Then
                                            dgscheduleappts.Rows(rowCounter).Cells(columnCounter).Appearance.BackColor = Color.White
                                        End If
                                    End If
                                End If
                            Next rowCounter
                        Next columnCounter

                    Next tResourceSchedule

                End If 'Resources Schedules End


                If dgscheduleappts.DisplayLayout.Bands(0).Columns.Count > 0 Then
                    Dim tColumn As UltraGridColumn
                    For Each tColumn In dgscheduleappts.DisplayLayout.Bands(0).Columns
                        'Retrieve the column data in loop
                        If tColumn.Key = "Time" Then
                            ' The Time column stays visible while the resource columns scroll
                            ' horizontally.
                            tColumn.Header.Fixed = True
                        End If

                        tColumn.Header.FixedHeaderIndicator = Infragistics.Win.UltraWinGrid.FixedHeaderIndicator.None
                        ' Headers are disabled, and ForeColorDisabled keeps their captions black
                        ' instead of the disabled colour.
                        tColumn.Header.Enabled = False
                        tColumn.Header.Appearance.ForeColorDisabled = Color.Black
                    Next tColumn

                End If

                If mAppointmentInfo.ScheduleListItems.Count > 0 Then
                    ' Colour coding runs only after binding, because it works on the grid's rows.
                    ColorCodeGridItems(mAppointmentInfo.ScheduleListItems)
                    ClearColumnName()
                End If

            Catch ex As Exception
                'General Error
                Throw ex
            End Try

        End Sub

#End Region
#End Region


    End Class
End Namespace
