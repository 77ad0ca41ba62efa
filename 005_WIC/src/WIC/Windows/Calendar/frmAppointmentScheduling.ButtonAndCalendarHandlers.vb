' Event handlers for the appointment scheduling form: deleting the appointment in the selected
' grid cell, scheduling from the OK button or a grid double-click, closing the form, and
' responding to calendar clicks, active-day changes, year changes and appointment-type changes.
' The handlers share form state: mAppointmentInfo holds the day's ScheduleListItems and the
' AppointmentMasters (business days and resource schedules), and mInvokedBy records which control
' started a refresh. Each handler claims mInvokedBy only when it is empty and clears it in Finally
' only if it still holds its own value, so handlers fired during another handler's refresh leave
' the flag alone. After most changes, the masters are fetched again for the calendar's
' MinDate–MaxDate range and ColorBusinessDay repaints the active day.
Option Strict Off
Option Explicit On

Imports WIC.Calendar
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Participant
Imports WIC.Calendar.Mapping
Imports WIC.ServiceAgents
Imports DRALENIA
Imports DRALENIA.BPDS.Windows.Forms
Imports Infragistics.Win.UltraWinSchedule
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports WIC.Utilities

Namespace WIC.Windows.Calendar
Partial Public Class frmAppointmentScheduling
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Variables Declarations"

#End Region

#Region "Code for appointment deleting code button"
    ''' <summary>
    ''' Deletes appointment if active cell contains appointment information,
    ''' Shows confirmation screen to allow user to confirm deletion.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDeleteAppt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteAppt.Click
        ' validAppointmentId ends up holding the active cell's row index and validDay its column
        ' index; together they address the grid cell being deleted.
        Dim validDay, validAppointmentId As Integer
        Dim deleteMsg As String
        Dim scheduleType As WIC.Calendar.ScheduleTypeEnum
        Dim activeClasses As ScheduleListItems
        Dim activeClass As ScheduleListItem
        Dim filters As BPDS.DataAccess.Filters
        Dim scheduleItemId As String = String.Empty
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Show Deletion message if user has access to delete permission
            ' allow user to delete historical appointment
            If ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.ADM, Security.FeatureTypeEnum.schedulecommand) Then
                validAppointmentId = dgscheduleappts.ActiveCell.Row.Index
                validDay = dgscheduleappts.ActiveCell.Column.Index
                ' Check if any active cell and more than 0 rows should be there..
                If (dgscheduleappts.Rows.Count > 0) Then
                    ' Check if active cell contains appointment or not...
                    If dgscheduleappts.Rows(validAppointmentId).Cells(validDay).Value Is DBNull.Value Or (dgscheduleappts.Rows(validAppointmentId).Cells(validDay).Value.ToString.IndexOf(":") <> -1) Then
                        Me.Cursor = Cursors.Default
                        Return
                    End If
                    If Not dgscheduleappts.Rows(validAppointmentId).Cells(validDay).Value Is DBNull.Value Then
                        ' The cell's Tag text carries the schedule item id after the first "-": a
                        ' Tag of "A-123" gives "123". If the Tag has no "-", IndexOf returns -1,
                        ' the start becomes 0, and the whole Tag is kept.
                        scheduleItemId = dgscheduleappts.Rows(validAppointmentId).Cells(validDay).Tag.ToString
                        scheduleItemId = scheduleItemId.Substring(scheduleItemId.IndexOf("-") + 1)
                    End If
                End If
                With mAppointmentInfo
                    filters = New BPDS.DataAccess.Filters
                    filters.Add(New BPDS.DataAccess.Filter("Id", BPDS.DataAccess.OperatorType.EqualTo, scheduleItemId), BPDS.DataAccess.ComparerType.Or)
                    ' The id is looked up in the in-memory ScheduleListItems for the day, and only
                    ' the first match is used.
                    activeClasses = CType(.ScheduleListItems.Search(filters), ScheduleListItems)
                    If Not activeClasses Is Nothing AndAlso activeClasses.Count > 0 Then
                        activeClass = activeClasses(0)
                        deleteMsg = ""
                        ' A blank GroupTopic marks an individual appointment; anything else is a
                        ' group class. The branch picks both the confirmation text resource and
                        ' the ScheduleTypeEnum that DeleteAppointment receives.
                        If activeClass.GroupTopic.Trim() = "" Then
                            ' The resource text's {appointmentdate} and {appointmenttime}
                            ' placeholders are filled with the item's Date and its Time converted
                            ' by ConvertStringToTime. The class branch fills {classdate} and
                            ' {classtime} the same way.
                            deleteMsg = mResourceManager.GetString(10284D).Replace("{appointmentdate}", activeClass.Date).Replace("{appointmenttime}", WIC.Common.Utilities.ConvertStringToTime(activeClass.Time))
                            scheduleType = ScheduleTypeEnum.appointment
                        Else
                            scheduleType = ScheduleTypeEnum.groupappointment
                            deleteMsg = mResourceManager.GetString(10285D).Replace("{classdate}", activeClass.Date).Replace("{classtime}", WIC.Common.Utilities.ConvertStringToTime(activeClass.Time))
                        End If
                        ' Only OK continues. On Cancel nothing is deleted, but the grid is still
                        ' redrawn and the masters are still refreshed below.
                        If MsgBox(deleteMsg, MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok Then
                            '  delete the schedules from data base
                            ServiceAgents.Instance.CalendarServicesAgent.DeleteAppointment(scheduleType, activeClass.Id)
                            ' The item is removed from the local list after the service delete, so
                            ' the search below and ShowAppointmentListItems no longer see it.
                            .ScheduleListItems.Remove(activeClass)
                            filters = New BPDS.DataAccess.Filters
                            ' Collects the remaining individual appointments (blank GroupTopic) on
                            ' the same resource and date. These are the candidates for shifting
                            ' into the column freed by the deletion.
                            filters.Add(New BPDS.DataAccess.Filter("AppointmentResourceId", BPDS.DataAccess.OperatorType.EqualTo, activeClass.AppointmentResourceId), BPDS.DataAccess.ComparerType.And)
                            filters.Add(New BPDS.DataAccess.Filter("Date", BPDS.DataAccess.OperatorType.EqualTo, activeClass.Date), BPDS.DataAccess.ComparerType.And)
                            filters.Add(New BPDS.DataAccess.Filter("GroupTopic", BPDS.DataAccess.OperatorType.EqualTo, ""), BPDS.DataAccess.ComparerType.And)
                            Dim scheduleItems As New ScheduleListItems
                            scheduleItems = CType(.ScheduleListItems.Search(filters), ScheduleListItems)
                            Dim classIds As String = ""
                            If scheduleItems.Count > 0 Then
                                Dim scheduleItem As ScheduleListItem
                                For Each scheduleItem In scheduleItems

                                    ' Only items placed beyond column 1 and to the right of the
                                    ' deleted item's column can move left.
                                    If scheduleItem.ResourceColumn > 1 AndAlso scheduleItem.ResourceColumn > activeClass.ResourceColumn Then
                                        '  whenever given item overlaps with deleted item,  no need to return correct 
                                        '  cell no, if there are overlapping items, all columns that follows overlapping item 
                                        '  shouldalso check recurring until no more overlaps.
                                        If Not (scheduleItem.StartTime >= activeClass.StartTime And scheduleItem.EndTime <= activeClass.EndTime) Then
                                            ' if reaches here then we have a condition that must be tested
                                            ' for validity.  It is one of the following conditions:
                                            If scheduleItem.StartTime <= activeClass.StartTime And (scheduleItem.EndTime > activeClass.StartTime And scheduleItem.EndTime < activeClass.EndTime) Then
                                                GoTo not_overlap
                                            ElseIf (scheduleItem.StartTime <= activeClass.StartTime And scheduleItem.EndTime >= activeClass.EndTime) Then
                                                GoTo not_overlap
                                            ElseIf Not (scheduleItem.StartTime >= activeClass.StartTime And scheduleItem.StartTime <= activeClass.EndTime And scheduleItem.EndTime > activeClass.EndTime) Then
                                                GoTo overlap_drill
                                            End If
                                        End If
not_overlap:
                                        ' Even an item that shared time with the deleted one moves
                                        ' only when HasOverLappingAppointments finds no conflict
                                        ' within the same candidate list.
                                        If Not HasOverLappingAppointments(scheduleItem, scheduleItems) Then
                                            ' Builds a comma-separated id list such as "12,15" for
                                            ' a single service call.
                                            If classIds.Trim.Length > 0 Then
                                                classIds &= ","
                                            End If
                                            classIds &= scheduleItem.Id.ToString
                                            ' Decrementing the in-memory column keeps the loaded
                                            ' items in step with what DecrementResourceColumn
                                            ' stores for the same ids.
                                            scheduleItem.ResourceColumn -= 1
                                        End If
overlap_drill:
                                    End If
                                Next
                            End If
                            ' The service is called only when at least one item moved.
                            If classIds.Trim.Length > 0 Then
                                ' decrement resource column of the items
                                ServiceAgents.Instance.CalendarServicesAgent.DecrementResourceColumn(classIds)
                            End If
                        End If
                    End If
                End With
                ' Redraws the grid from ScheduleListItems whether or not anything was deleted.
                ShowAppointmentListItems()
            Else
                ' Without the ADM schedulecommand permission, a warning is shown: resource 5001
                ' with #MSG# replaced by DeleteAppointmentMessage.
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", DeleteAppointmentMessage), MsgBoxStyle.Exclamation, Me.Text)
            End If

            ' Runs after both the permission and no-permission paths, so the calendar colouring
            ' reflects the current masters for the visible range.
            mAppointmentInfo.AppointmentMasters = ServiceAgents.Instance.CalendarServicesAgent.getAppointmentMasters(mCurrentAgencyId, mCurrentClinicId, mHouseholdId, umvAppointmentCalendar.CalendarInfo.MinDate, umvAppointmentCalendar.CalendarInfo.MaxDate)
            ColorBusinessDay(umvAppointmentCalendar.CalendarInfo.ActiveDay.Date, mAppointmentInfo.AppointmentMasters)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
#End Region

#Region "Code for Schedule button"
    ''' <summary>
    ''' Add appointments to database & refresh calendar once added.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' When a row is active but no cell is, column 1 of that row is made active, so the
            ' ActiveCell reads below have a cell to work with.
            If Me.dgscheduleappts.ActiveRow IsNot Nothing Then
                If Me.dgscheduleappts.ActiveCell Is Nothing Then
                    Me.dgscheduleappts.ActiveCell = Me.dgscheduleappts.Rows(Me.dgscheduleappts.ActiveRow.Index).Cells(1)
                End If
            End If
            ' Verify runs before the colon check and before ScheduleAppointment.
            Me.Verify()
            Dim activeRowIndex, activeCellIndex As Integer
            If dgscheduleappts.Rows.Count > 0 Then
                activeRowIndex = dgscheduleappts.ActiveCell.Row.Index
                activeCellIndex = dgscheduleappts.ActiveCell.Column.Index
                ' A cell whose text contains a colon is not schedulable; the handler resets the
                ' cursor itself because the reset at the end is not in a Finally.
                If dgscheduleappts.Rows(activeRowIndex).Cells(activeCellIndex).Value.ToString.IndexOf(":") <> -1 Then
                    Me.Cursor = Cursors.Default
                    Return
                End If
            End If
            ' ScheduleAppointment performs the actual booking; the masters are then fetched again
            ' so ColorBusinessDay reflects the new appointment.
            ScheduleAppointment()
            mAppointmentInfo.AppointmentMasters = ServiceAgents.Instance.CalendarServicesAgent.getAppointmentMasters(mCurrentAgencyId, mCurrentClinicId, mHouseholdId, umvAppointmentCalendar.CalendarInfo.MinDate, umvAppointmentCalendar.CalendarInfo.MaxDate)
            ColorBusinessDay(umvAppointmentCalendar.CalendarInfo.ActiveDay.Date, mAppointmentInfo.AppointmentMasters)
        Catch ex As Exception
            ' Errors here are reported under InitialWindowTitle, not the current form caption.
            HandleException(ex, InitialWindowTitle)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Code for Cancel button"
    ''' <summary>
    ''' Closes the appointment form
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' ClearHalo runs before Close, and any exception from either call is reported instead
            ' of propagating.
            ClearHalo()
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region

#Region "GetResourceName()"

    ''' <summary>
    ''' This method returns resource name for the resource id.
    ''' </summary>
    ''' <param name="resourceId">resourceId (int)</param>
    ''' <returns>string</returns>
    ''' <remarks></remarks>
    Private Function GetResourceName(ByVal resourceId As Integer) As String
        Dim appointmentResources As New AppointmentResources
        Dim localReferenceData As New LocalReferenceData
        Dim filters As New BPDS.DataAccess.Filters

        Try
            ' Loads the AppointmentResource reference table into appointmentResources through its
            ' column mappings before any filtering.
            localReferenceData.GetData(LocalReferenceData.TableEnum.AppointmentResource, AppointmentResourceMapping.GetMappings, appointmentResources, Nothing, False)

            ' The first search narrows the resources to the current agency; the second search
            ' below applies to that narrowed set.
            filters.Add(New BPDS.DataAccess.Filter("AgencyId", BPDS.DataAccess.OperatorType.EqualTo, mCurrentAgencyId), BPDS.DataAccess.ComparerType.Or)
            appointmentResources = CType(appointmentResources.Search(filters), AppointmentResources)

            filters = New BPDS.DataAccess.Filters
            ' Matches the given id and also requires Active = True, so an inactive resource, or
            ' one from another agency, yields String.Empty.
            filters.Add(New BPDS.DataAccess.Filter("AppointmentResourceId", BPDS.DataAccess.OperatorType.EqualTo, resourceId), BPDS.DataAccess.ComparerType.And)
            filters.Add(New BPDS.DataAccess.Filter("Active", BPDS.DataAccess.OperatorType.EqualTo, True), BPDS.DataAccess.ComparerType.And)
            appointmentResources = CType(appointmentResources.Search(filters), AppointmentResources)

            If appointmentResources.Count > 0 Then
                Return appointmentResources(0).Name
            Else
                Return String.Empty
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' The Finally drops the local references on both the return path and the rethrow path.
            appointmentResources = Nothing
            localReferenceData = Nothing
            filters = Nothing
        End Try
    End Function
#End Region

#Region "Code for View(drop down) Combobox selected event"
    ''' <summary>
    ''' monthView.FirstMonth.year used to creat the calendar month in the calendar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umvAppointmentCalendar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umvAppointmentCalendar.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Claims the "Calendar" marker only when no other handler has set one. Handlers
            ' triggered while this one reloads therefore see "Calendar" and act accordingly.
            If mInvokedBy = "" Then
                mInvokedBy = "Calendar"
            End If
            With umvAppointmentCalendar
                ' Week view is rebuilt by ShowWeekView; otherwise the calendar and grid are
                ' reloaded for the first month the calendar shows.
                If radWeekView.Checked Then
                    ShowWeekView()
                Else
                    ReLoadCalendarAndGrid(.FirstMonth.MonthNumber, .FirstMonth.Year.YearNumber)
                End If
                ' The first day of the displayed month is built as text in month/day/year order
                ' and converted with CType: month 3 gives "3/01/" followed by the year number.
                UpdateCalendar(mAppointmentInfo.AppointmentMasters, CType(.FirstMonth.MonthNumber.ToString + "/01/" + .FirstMonth.Year.YearNumber.ToString, Date))
            End With
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Clears the marker only if this handler set it, so a marker set by another handler
            ' survives.
            If mInvokedBy = "Calendar" Then
                mInvokedBy = ""
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region "Code for  Calendar selected date change event"
    Private Sub ucciUltraCalendarInfo_AfterActiveDayChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AfterActiveDayChangedEventArgs) Handles ucciUltraCalendarInfo.AfterActiveDayChanged
        Me.Cursor = Cursors.WaitCursor
        Dim changeCalendar As Boolean = False
        Dim scheduleItem As ScheduleListItem
        Dim scheduleItems As ScheduleListItems
        Dim scheduleResources As ResourceSchedules
        Try
            ' Marks the change as calendar-driven unless a date combobox handler already set
            ' "Date", which happens when the combo handlers move the active day.
            If mInvokedBy = "" Then
                mInvokedBy = "Calendar"
            End If

            ' if valid Month and Year, load appointments for the current day.
            If IsSelectedMonthYearInValidRange(Month(ucciUltraCalendarInfo.ActiveDay.Date), Year(ucciUltraCalendarInfo.ActiveDay.Date)) Then
                If mInvokedBy = "Calendar" Then
                    ' The month/year combos are synchronised only for calendar-driven changes; a
                    ' combo-driven change already set them.
                    SetMonthYearValues()
                End If
                ' The Notes button starts disabled and is enabled again only by the note check
                ' near the end of this handler.
                btnNotes.Enabled = False
                Me.ucciUltraCalendarInfo.AllowAllDayEvents = True

                ' Check if the valid date has schedule master or not
                ' bring up correct schedule master
                For Each scheduleMaster As BusinessDay In mAppointmentInfo.AppointmentMasters.BusinessDays
                    If Me.ucciUltraCalendarInfo.ActiveDay.Date = scheduleMaster.BusinessDate.Date Then
                        changeCalendar = True
                        Exit For
                    End If
                Next
                ' With no business day for the date, the grid is refreshed and the handler
                ' returns; Finally still clears the marker and cursor.
                If Not changeCalendar Then
                    RefreshGrid()
                    ' no schedule master exists for given date
                    Return
                End If
                changeCalendar = False

                ' if day selection is prior to current day then return
                If e.Day.Date < Now.Date Then
                    Return
                End If

                ClearDataGrid()

                If Not (mAppointmentInfo Is Nothing) Then
                    scheduleResources = mAppointmentInfo.AppointmentMasters.ResourceSchedules
                    btnOK.Enabled = True

                    ' reload new appointment info
                    mAppointmentInfo.ScheduleListItems = ServiceAgents.Instance.CalendarServicesAgent.GetScheduleListItems(mCurrentAgencyId, mCurrentClinicId, Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date, Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date)

                    ' The grid is filled only for calendar-driven changes, or for combobox-driven
                    ' changes when mLoadGrid is set, and only in day view.
                    If mInvokedBy = "Calendar" Or (mInvokedBy = "Date" And mLoadGrid) Then
                        If radDayView.Checked Then
                            ShowAppointmentListItems()
                        End If
                    End If
                End If

                ' Enable or Disable the note button...
                Dim filter As New BPDS.DataAccess.Filters

                ' Notes are enabled only when a business day exists for the active date and the
                ' first matching one has non-empty NoteText.
                filter.Add(New BPDS.DataAccess.Filter("BusinessDate", BPDS.DataAccess.OperatorType.EqualTo, Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date), BPDS.DataAccess.ComparerType.Or)
                If mAppointmentInfo.AppointmentMasters.BusinessDays.Count > 0 AndAlso mAppointmentInfo.AppointmentMasters.BusinessDays.Contains(filter) AndAlso CType(mAppointmentInfo.AppointmentMasters.BusinessDays.Search(filter), WIC.Calendar.BusinessDays).Item(0).NoteText.length > 0 Then
                    btnNotes.Enabled = True
                End If
                ' data is not loaded in appointmentinfo in case of date selection from date picker
                ' added a flag in case of date picker to indicate the same
                If mInvokedBy = "Calendar" Or (mInvokedBy = "Date" And mLoadGrid) Then
                    ' The caption joins CaptionText, the clinic text after its first "-", and the
                    ' short date: a clinic entry "01-Main" contributes "Main".
                    dgscheduleappts.Text = CaptionText + cboClinic.Text.Substring(cboClinic.Text.IndexOf("-") + 1) + " - " + Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date.ToShortDateString
                End If
            Else
                MsgBox("The appointment date cannot be before the current date.", MsgBoxStyle.Information, Me.Text)
                SetCalendarMonth(ucciUltraCalendarInfo.ActiveDay.Date)
            End If
        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            If mInvokedBy = "Calendar" Then
                mInvokedBy = ""
            End If
            ' Releases the local references on every exit path, including the early returns.
            scheduleResources = Nothing
            scheduleItem = Nothing
            scheduleItems = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Repeats the Notes check from the active-day handler so other code can recompute the button
    ''' state: it disables the button first and re-enables it only for a business day on the active
    ''' date that has note text.
    ''' </summary>
    Public Sub EnableNotes()
        btnNotes.Enabled = False
        Dim filter As New BPDS.DataAccess.Filters
        filter.Add(New BPDS.DataAccess.Filter("BusinessDate", BPDS.DataAccess.OperatorType.EqualTo, Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date), BPDS.DataAccess.ComparerType.Or)
        If mAppointmentInfo.AppointmentMasters.BusinessDays.Count > 0 AndAlso mAppointmentInfo.AppointmentMasters.BusinessDays.Contains(filter) AndAlso CType(mAppointmentInfo.AppointmentMasters.BusinessDays.Search(filter), WIC.Calendar.BusinessDays).Item(0).NoteText.length > 0 Then
            btnNotes.Enabled = True
        End If
    End Sub

#Region "Code for Year Combobox selection event"

    ''' <summary>
    ''' Handles selected changed event of year combo box... 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYear.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Combobox-driven changes take the "Date" marker, which the active-day handler reads
            ' to skip SetMonthYearValues and to decide whether to fill the grid.
            If mInvokedBy = "" Then
                mInvokedBy = "Date"
            End If

            If mInvokedBy = "Date" Then
                ' Before the month and year combos are loaded, the calendar is simply moved to
                ' today's month.
                If mIsMonthYearLoaded Then
                    ' re-load the calendar and grid..
                    mMonthYearValue = cboMonth.SelectedValue + "/" + cboYear.Text
                    ReLoadCalendarAndGrid(cboMonth.SelectedValue, CType(cboYear.Text, Integer))
                Else
                    SetCalendarMonth(Now.Date)
                End If
            End If

            ' The masters are fetched again for the new visible range so ColorBusinessDay and
            ' UpdateCalendar work on that month.
            If Not (mAppointmentInfo Is Nothing) Then

                mAppointmentInfo.AppointmentMasters = ServiceAgents.Instance.CalendarServicesAgent.getAppointmentMasters(mCurrentAgencyId, mCurrentClinicId, mHouseholdId, umvAppointmentCalendar.CalendarInfo.MinDate, umvAppointmentCalendar.CalendarInfo.MaxDate)
                ColorBusinessDay(umvAppointmentCalendar.CalendarInfo.ActiveDay.Date, mAppointmentInfo.AppointmentMasters)

            End If

            ' The calendar is updated from the first day of the month chosen in the combos, built
            ' in month/day/year order as in the calendar click handler.
            UpdateCalendar(mAppointmentInfo.AppointmentMasters, CType(cboMonth.SelectedValue & "/" & "01/" & cboYear.Text, Date))
        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            If mInvokedBy = "Date" Then
                mInvokedBy = ""
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region "Enable Ok button when double clicks grid active cell"
    Private Sub dgscheduleappts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgscheduleappts.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid
            Dim uiElement As Infragistics.Win.UIElement
            Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
            Dim rowUIElement As Infragistics.Win.UltraWinGrid.RowUIElement
            grid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
            ' Finds the UI element last entered by the mouse. If it is not a row element, its
            ' nearest row ancestor is used, so double-clicks on headers or empty space return
            ' early.
            uiElement = grid.DisplayLayout.UIElement.LastElementEntered
            If TypeOf uiElement Is Infragistics.Win.UltraWinGrid.RowUIElement Then
                rowUIElement = CType(uiElement, Infragistics.Win.UltraWinGrid.RowUIElement)
            Else
                rowUIElement = CType(uiElement.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
            End If
            If rowUIElement Is Nothing Then Return
            row = CType(rowUIElement.GetContext(GetType(Infragistics.Win.UltraWinGrid.UltraGridRow)), Infragistics.Win.UltraWinGrid.UltraGridRow)
            If row Is Nothing Then Return
            If Not dgscheduleappts.ActiveCell Is Nothing Then
                ' Column 0 is not a schedulable slot, so double-clicking it does nothing.
                If dgscheduleappts.ActiveCell.Column.Index = 0 Then
                    Return
                End If
                ' The same Verify-then-ScheduleAppointment sequence as the OK button, but without
                ' the colon-cell check.
                Me.Verify()
                ScheduleAppointment()
            End If
            ' Masters are fetched and the day repainted even when no cell was active and nothing
            ' was scheduled.
            mAppointmentInfo.AppointmentMasters = ServiceAgents.Instance.CalendarServicesAgent.getAppointmentMasters(mCurrentAgencyId, mCurrentClinicId, mHouseholdId, umvAppointmentCalendar.CalendarInfo.MinDate, umvAppointmentCalendar.CalendarInfo.MaxDate)
            ColorBusinessDay(umvAppointmentCalendar.CalendarInfo.ActiveDay.Date, mAppointmentInfo.AppointmentMasters)

        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region "Code to Get Default Appointment Duration corresponds to appointment type from database"
    ''' <summary>
    ''' If the appointment combobox changed, change duration combobox accordingly
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboApptType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboApptType.SelectedIndexChanged
        ' Show default duration for the appointment based on the appointment type & clinic...
        'Set Default value for duration combobox base don selected appt type..
        If cboApptType.SelectedIndex <> -1 Then
            Dim filters As New BPDS.DataAccess.Filters
            ' The default duration depends on both the selected appointment type and the selected
            ' clinic.
            filters.Add(New BPDS.DataAccess.Filter("AppointmentTypeId", BPDS.DataAccess.OperatorType.EqualTo, cboApptType.SelectedValue), BPDS.DataAccess.ComparerType.And)
            filters.Add(New BPDS.DataAccess.Filter("ClinicId", BPDS.DataAccess.OperatorType.EqualTo, cboClinic.SelectedValue), BPDS.DataAccess.ComparerType.And)
            Dim defaultItems As New DefaultDurations
            defaultItems = CType(mDefaultDurations.Search(filters), DefaultDurations)

            ' The first matching default fills the duration box; with no match the box is cleared,
            ' so a duration left from the previous type is not kept.
            If defaultItems.Count > 0 Then
                cboDuration.Text = CType(defaultItems.Item(0).Duration, String)
            Else
                cboDuration.Text = String.Empty
            End If

            filters = Nothing
            defaultItems = Nothing
        End If
    End Sub

#End Region

End Class
End Namespace
