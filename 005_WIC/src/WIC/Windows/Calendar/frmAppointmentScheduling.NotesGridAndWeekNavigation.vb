' Handles the scheduling form's grid and calendar interactions: opening the day's notes, switching
' between day and week layouts, stepping the week view, keyboard cell movement and member
' selection. Week navigation and week-view cell activation both move the calendar's ActiveDay,
' then redraw either through ShowWeekView or by checking radDayView, whose CheckedChanged handler
' rebuilds the day layout through ShowAppointmentListItems. Helpers map a grid column to its
' resource using the per-resource column counts in mResourceMember, and test an appointment
' against those in the neighbouring column. UpdateCalendar colours a window of calendar days from
' business days, business hours, booking flags and holidays.
Imports System.Windows.Forms
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess

Imports WIC.BusinessLayer
Imports WIC.Calendar
Imports WIC.Appointments
Imports WIC.Common
Imports WIC.Participant
Imports WIC.ServiceAgents

Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports System.Data
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Namespace WIC.Windows.Calendar
    Partial Public Class frmAppointmentScheduling
        Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Member Variables "

#End Region 'Member Variables

#Region " Controls "
#End Region 'Controls


#Region " Event Procedures "

#Region " Notes Procedures "

        ''' <summary>
        ''' Opens the notes dialog for the calendar's active day, but only when the loaded masters
        ''' contain a business day with exactly that date; otherwise nothing is shown. The wait
        ''' cursor is restored in Finally whether or not the dialog opens.
        ''' </summary>
        Private Sub btnNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNotes.Click
            Me.Cursor = Cursors.WaitCursor

            Try
                Dim businessDays As BusinessDays = Nothing
                Dim businessdaysFilters As Filters
                businessdaysFilters = New Filters()
                businessdaysFilters.Add(New Filter("BusinessDate", OperatorType.Equal, CType(umvAppointmentCalendar.CalendarInfo.ActiveDay.Date, Object)), ComparerType.And)

                ' The search is skipped when there are no business days at all, which leaves
                ' businessDays as Nothing so the check below falls through without showing
                ' anything.
                If mAppointmentInfo.AppointmentMasters.BusinessDays.Count > 0 Then
                    businessDays = CType(CType(mAppointmentInfo.AppointmentMasters, WIC.Calendar.ScheduleMasters). _
                        BusinessDays.Search(businessdaysFilters), WIC.Calendar.BusinessDays)
                End If
                If Not businessDays Is Nothing AndAlso businessDays.Count > 0 Then
                    Dim frmNotesForTheDay As WIC.Windows.Calendar.frmNotesForTheDay = New WIC.Windows.Calendar.frmNotesForTheDay
                    ' Only the first matching business day is passed to the dialog; any further
                    ' entries for the same date are ignored.
                    frmNotesForTheDay.BusinessDay = businessDays(0)
                    frmNotesForTheDay.ShowDialog()
                End If

            Catch ex As System.Exception
                HandleException(ex, Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try

        End Sub
#End Region 'Notes Procedures


        ''' <summary>
        ''' Each row of mResourceMember claims a run of consecutive grid columns given by its
        ''' Columns value, and the running total is compared with colId to find the owning row.
        ''' Example: rows with Columns 2 and 3 give totals 2 and 5, so colId 0 through 2 maps to the
        ''' first resource and 3 through 5 to the second. A colId beyond the last total returns 0,
        ''' the Integer default.
        ''' </summary>
        Private Function GetResourceIdForColumn(ByVal colId As Integer) As Integer
            Dim intColIdx As Integer = 0
            Dim intResourceId As Integer
            Dim resourceMemberRow As DataRow
            Try
                For Each resourceMemberRow In mResourceMember.Rows()
                    intColIdx = intColIdx + resourceMemberRow("Columns")
                    If intColIdx >= colId Then
                        intResourceId = resourceMemberRow("ResourceId")
                        Exit For
                    End If
                Next
            Catch ex As Exception
                Throw ex
            End Try
            Return intResourceId
        End Function

        ''' <summary>
        ''' The LessThanOrEqual filter narrows the list, and the -1 test below then compares only
        ''' against items in the column immediately before the current one. Returns True at the
        ''' first overlap found, False if none or if the filtered list is empty.
        ''' </summary>
        Private Function HasOverLappingAppointments(ByRef currentAppointment As ScheduleListItem, ByRef AppointmentsForResource As ScheduleListItems) As Boolean
            Dim blnOverlaps As Boolean = False
            Dim itemFilters As Filters
            itemFilters = New Filters

            itemFilters.Add(New Filter("ResourceColumn", OperatorType.LessThanOrEqual, CType(currentAppointment.ResourceColumn, Object)), ComparerType.And)
            Dim resourceAppointments As ScheduleListItems = CType(AppointmentsForResource.Search(itemFilters), WIC.Calendar.ScheduleListItems)
            If resourceAppointments.Count > 0 Then
                For Each appointemntListItem As ScheduleListItem In resourceAppointments
                    If appointemntListItem.ResourceColumn - currentAppointment.ResourceColumn = -1 Then
                        ' Current appointment lies wholly inside the other, for example 9:15 to
                        ' 9:45 inside 9:00 to 10:00.
                        If (currentAppointment.StartTime >= appointemntListItem.StartTime) And (currentAppointment.EndTime <= appointemntListItem.EndTime) Then
                            blnOverlaps = True
                            Exit For
                        End If
                        ' Current starts at or before the other and ends inside it; ending exactly
                        ' at the other's start (8:30 to 9:00 against 9:00 to 10:00) is not an
                        ' overlap because the end test is strict.
                        If ((currentAppointment.StartTime <= appointemntListItem.StartTime) And (currentAppointment.EndTime > appointemntListItem.StartTime) And (currentAppointment.EndTime < appointemntListItem.EndTime)) Then
                            blnOverlaps = True
                            Exit For
                        End If
                        ' Current appointment covers the other completely.
                        If ((currentAppointment.StartTime <= appointemntListItem.StartTime) And (currentAppointment.EndTime >= appointemntListItem.EndTime)) Then
                            blnOverlaps = True
                            Exit For
                        End If
                        ' Current starts inside the other and runs past its end; starting exactly
                        ' at the other's end counts here, so 10:00 to 10:30 against 9:00 to 10:00
                        ' returns True.
                        If ((currentAppointment.StartTime >= appointemntListItem.StartTime) And (currentAppointment.StartTime <= appointemntListItem.EndTime) And (currentAppointment.EndTime > appointemntListItem.EndTime)) Then
                            blnOverlaps = True
                            Exit For
                        End If
                    End If
                Next
            End If
            Return blnOverlaps
        End Function

#Region " cboMember Selected Index Changed "
        ''' <summary>
        ''' Shows the chosen member's WIC category and, in rescheduling mode, looks up that member's
        ''' original individual appointment so its details can be reused.
        ''' </summary>
        Private Sub cboMember_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMember.SelectedIndexChanged
            Try
                For Each objMemberItem As MemberListItem In mAppointmentInfo.AppointmentLookup.MemberListItems()
                    ' There is no Exit For, so if several list items share the StateWicId the last
                    ' one's status is the one displayed.
                    If objMemberItem.StateWicId = cboMember.SelectedValue Then
                        cboWicStatus.Text = GetWicCategoryDescription(objMemberItem.WicStatus)
                    End If
                Next

                'Retrieve the member's original appointment for resource reuse, if appropriate
                If mMode = ReschedulingMode Then
                    Dim optionSelected As Boolean = False
                    Dim originalSchedules As WIC.Calendar.ScheduleListItems = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetSchedules(mOriginalAppointment.AgencyId, mOriginalAppointment.ClinicId, _
                                    mFirstClassDay, mHouseholdId, 0)
                    If Not originalSchedules Is Nothing Then
                        For Each appointmentScheduleItem As WIC.Calendar.ScheduleListItem In originalSchedules
                            ' Only entries with an empty GroupTopic qualify, so group entries are
                            ' passed over; the first qualifying entry replaces
                            ' mOriginalAppointment with the full appointment.
                            If appointmentScheduleItem.StateWicId = cboMember.SelectedValue And appointmentScheduleItem.GroupTopic.Equals(String.Empty) Then
                                Me.mOriginalAppointment = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetAppointment(appointmentScheduleItem.Id)
                                optionSelected = True
                                Exit For
                            End If
                        Next
                    End If

                    ' OK stays disabled unless an original appointment was found, so rescheduling
                    ' cannot proceed for a member without one.
                    btnOK.Enabled = optionSelected
                    If optionSelected Then
                        SetOriginalInfo()
                    Else
                        ClearOriginalInfo()
                        MessageBox.Show("Could not locate an Appointment for the Member chosen.", "Reschedule Appointments")
                    End If
                End If
            Catch exc As Exception
                HandleException(exc, Me.Text)
            End Try
        End Sub
#End Region 'cboMember Selected Index Changed


        ''' <summary>
        ''' In week view, activating a cell under a date group jumps to that date and switches to
        ''' day view; in day view it enables delete only when the active cell holds a value.
        ''' </summary>
        Private Sub dgscheduleappts_AfterCellActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgscheduleappts.AfterCellActivate
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Try
                Dim datSelectedDate As Date
                ''added for handling if the Datagrid Group date is less than today's date
                If radWeekView.Checked Then

                    If dgscheduleappts.ActiveCell Is Nothing _
                        OrElse dgscheduleappts.ActiveCell.Column.Group Is Nothing _
                        OrElse dgscheduleappts.ActiveCell.Column.Group.Header.Caption = "Time" Then
                        ' Cells outside a date group, including the Time group, are ignored; Exit
                        ' Try skips the rest, and the cursor is still restored because that line
                        ' follows End Try.
                        Exit Try
                    End If

                    ' The group header caption must parse as a date; if it does not, CDate throws
                    ' and the error goes to HandleException.
                    datSelectedDate = CDate(dgscheduleappts.ActiveCell.Column.Group.Header.Caption)
                    umvAppointmentCalendar.CalendarLook.DayAppearance.ForeColor = Color.Black
                    ' Dates earlier than today are clamped to today, so the day view never opens
                    ' on a past date.
                    If datSelectedDate >= Date.Today Then
                        umvAppointmentCalendar.CalendarInfo.ActiveDay = umvAppointmentCalendar.CalendarInfo.GetDay(datSelectedDate, True)
                    Else
                        umvAppointmentCalendar.CalendarInfo.ActiveDay = umvAppointmentCalendar.CalendarInfo.GetDay(Date.Today, True)
                    End If
                    ' Checking radDayView fires its CheckedChanged handler, which rebuilds the
                    ' grid for the new active day.
                    radDayView.Checked = True

                    Exit Try

                End If
                btnDeleteAppt.Enabled = True
                miDeleteAppt.Enabled = True
                ' The active cell is disabled so its contents cannot be edited in place.
                dgscheduleappts.ActiveCell.Activation = Activation.Disabled

                Dim intRowIdx As Integer = dgscheduleappts.ActiveCell.Row.Index
                Dim intColId As Integer = dgscheduleappts.ActiveCell.Column.Index

                If dgscheduleappts.Rows.Count > 0 Then
                    ' A DBNull cell means no appointment sits there, so delete is switched back
                    ' off.
                    If dgscheduleappts.Rows(intRowIdx).Cells(intColId).Value Is DBNull.Value Then
                        btnDeleteAppt.Enabled = False
                        miDeleteAppt.Enabled = False
                    End If
                End If

            Catch exc As Exception
                HandleException(exc, InitialWindowTitle)
            End Try
            ' Restored outside Finally; because Catch does not rethrow, this still runs after an
            ' error is handled.
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Sub

        ''' <summary>
        ''' Clears the first selected cell after a click so the selection highlight does not
        ''' persist.
        ''' </summary>
        Private Sub dgscheduleappts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgscheduleappts.Click
            If dgscheduleappts.Selected.Cells.Count > 0 Then
                dgscheduleappts.Selected.Cells(0).Selected = False
            End If
        End Sub


        ''' <summary>
        ''' Day view narrows the grid to a fixed width, removes the date groups built for week view,
        ''' re-enables the schedule menu, hides week navigation and reloads the day's items.
        ''' </summary>
        Private Sub radDayView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDayView.CheckedChanged
            Try
                If radDayView.Checked Then
                    dgscheduleappts.Width = 504
                    dgscheduleappts.DisplayLayout.Bands(0).Groups.Clear()
                    mnuSchedule.Enabled = True

                    btnPreviousWeek.Visible = False
                    btnNextWeek.Visible = False

                    ShowAppointmentListItems()

                End If
            Catch exc As Exception
                HandleException(exc, Me.Text)
            End Try
        End Sub

        ''' <summary>
        ''' Week navigation buttons are shown before the week layout is built.
        ''' </summary>
        Private Sub radWeekView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radWeekView.CheckedChanged
            Try

                If radWeekView.Checked Then
                    btnPreviousWeek.Visible = True
                    btnNextWeek.Visible = True

                    ShowWeekView()
                End If
            Catch exc As Exception
                HandleException(exc, Me.Text)
            End Try
        End Sub

#Region " Grid Events "

        Private Sub dgscheduleappts_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dgscheduleappts.InitializeLayout
        End Sub

#End Region 'Grid Events

#End Region 'Event Procedures


#Region " btnPreviousWeek_Click "
        ''' <summary>
        ''' Steps back seven days but never before today. Example: if the active day is three days
        ''' ahead, seven days back would be four days ago, so today is used instead.
        ''' </summary>
        Private Sub btnPreviousWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviousWeek.Click
            Dim datPreviousWeekDate As Date
            Try
                ''added for handling if the Datagrid Group date is less than today's date
                datPreviousWeekDate = umvAppointmentCalendar.CalendarInfo.ActiveDay.Date
                datPreviousWeekDate = datPreviousWeekDate.AddDays(-7)

                If datPreviousWeekDate >= Date.Today Then
                    umvAppointmentCalendar.CalendarInfo.ActiveDay = umvAppointmentCalendar.CalendarInfo.GetDay(datPreviousWeekDate, True)
                Else
                    umvAppointmentCalendar.CalendarInfo.ActiveDay = umvAppointmentCalendar.CalendarInfo.GetDay(Date.Today, True)
                End If
                ' Day text colour is reset to black before the week grid is redrawn.
                umvAppointmentCalendar.CalendarLook.DayAppearance.ForeColor = Color.Black

                ShowWeekView()

            Catch ex As System.Exception
                HandleException(ex, Me.Text)
            End Try

        End Sub
#End Region 'btnPreviousWeek_Click

#Region " btnNextWeek_Click "
        ''' <summary>
        ''' Steps forward seven days from the active day; unlike the previous-week handler there is
        ''' no upper bound.
        ''' </summary>
        Private Sub btnNextWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextWeek.Click
            Dim datNextWeekDate As Date
            Try

                datNextWeekDate = umvAppointmentCalendar.CalendarInfo.ActiveDay.Date
                datNextWeekDate = datNextWeekDate.AddDays(7)
                umvAppointmentCalendar.CalendarInfo.ActiveDay = umvAppointmentCalendar.CalendarInfo.GetDay(datNextWeekDate, True)
                umvAppointmentCalendar.CalendarLook.DayAppearance.ForeColor = Color.Black

                ShowWeekView()

            Catch ex As System.Exception
                HandleException(ex, Me.Text)
            End Try

        End Sub
#End Region 'btnNextWeek_Click

        ''' <summary>
        ''' Replaces the grid's own arrow and tab handling: Right/Tab and Left/Shift+Tab move one
        ''' cell within the active row, clamped to its first and last cell, and scroll it into view,
        ''' while Up and Down use grid actions. Setting e.Handled stops the grid's default
        ''' processing.
        ''' </summary>
        Private Sub dgscheduleappts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgscheduleappts.KeyDown
            Dim intColId As Integer

            Select Case e.KeyData
                Case Keys.Right, Keys.Tab
                    If Me.dgscheduleappts.ActiveCell Is Nothing Then Exit Select
                    intColId = Me.dgscheduleappts.ActiveCell.Column.Index + 1
                    ' Pressing Right or Tab on the last cell leaves the active cell where it is.
                    If intColId > Me.dgscheduleappts.ActiveRow.Cells.Count - 1 Then
                        intColId = Me.dgscheduleappts.ActiveRow.Cells.Count - 1
                    End If
                    Me.dgscheduleappts.ActiveCell.Selected = False
                    Me.dgscheduleappts.ActiveCell = Me.dgscheduleappts.Rows(Me.dgscheduleappts.ActiveRow.Index).Cells(intColId)
                    Me.dgscheduleappts.ActiveCell.Selected = True
                    Me.dgscheduleappts.ActiveColScrollRegion.ScrollCellIntoView(Me.dgscheduleappts.ActiveCell, Me.dgscheduleappts.ActiveRowScrollRegion)

                    e.Handled = True
                ' KeyData carries modifier flags, so Keys.Shift + Keys.Tab matches Shift+Tab
                ' exactly.
                Case Keys.Left, Keys.Shift + Keys.Tab
                    If Me.dgscheduleappts.ActiveCell Is Nothing Then Exit Select
                    intColId = Me.dgscheduleappts.ActiveCell.Column.Index - 1
                    If intColId < 0 Then
                        intColId = 0
                    End If
                    Me.dgscheduleappts.ActiveCell.Selected = False
                    Me.dgscheduleappts.ActiveCell = Me.dgscheduleappts.Rows(Me.dgscheduleappts.ActiveRow.Index).Cells(intColId)
                    Me.dgscheduleappts.ActiveCell.Selected = True
                    Me.dgscheduleappts.ActiveColScrollRegion.ScrollCellIntoView(Me.dgscheduleappts.ActiveCell, Me.dgscheduleappts.ActiveRowScrollRegion)

                    e.Handled = True
                Case Keys.Up
                    Me.dgscheduleappts.PerformAction(UltraGridAction.AboveCell)
                    e.Handled = True
                Case Keys.Down
                    Me.dgscheduleappts.PerformAction(UltraGridAction.BelowCell)
                    e.Handled = True

            End Select

        End Sub


        ''' <summary>
        ''' The button is disabled during the refresh to block repeated clicks, and Finally
        ''' re-enables it and restores the cursor even when the refresh fails.
        ''' </summary>
        Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
            Try
                btnRefresh.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                RefreshGrid()

            Catch exc As Exception
                HandleException(exc, InitialWindowTitle)
            Finally
                btnRefresh.Enabled = True
                Me.Cursor = Cursors.Default
            End Try
        End Sub

#Region " Initial Contact Procedures "
        ''' <summary>
        ''' Prepares the initial contact dialog for the selected member, filling name and status and
        ''' the first contact returned by the service. The dialog is disposed in Finally, and errors
        ''' are rethrown to the caller rather than handled here.
        ''' </summary>
        Private Sub btnInitialContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInitialContact.Click

            Dim frmInitialContact As New WIC.Windows.Common.frmInitialContact
            Try
                mMember = Wic.ServiceAgents.Instance.ParticipantServicesAgent.GetMember(CStr(cboMember.SelectedValue))

                If Not mMember Is Nothing Then
                    frmInitialContact.StateWICID = mMember.StateWicId
                    frmInitialContact.LastName = mMember.LastName
                    frmInitialContact.FirstName = mMember.FirstName
                    frmInitialContact.MiddleName = mMember.MiddleInitial
                    frmInitialContact.WicStatus = mMember.WicStatusCode
                End If

                frmInitialContact.CallingForm = 2
                ' A date is required only when the member exists and its WIC status code is "P"; a
                ' missing member leaves it optional.
                If Not mMember Is Nothing AndAlso mMember.WicStatusCode = "P" Then
                    frmInitialContact.IsDateRequired = True
                Else
                    frmInitialContact.IsDateRequired = False
                End If

                Dim initialContacts As InitialContacts = New WIC.Participant.InitialContacts

                initialContacts = Wic.ServiceAgents.Instance.ParticipantServicesAgent.GetInitialContacts(CStr(cboMember.SelectedValue))
                If Not initialContacts Is Nothing AndAlso initialContacts.Count > 0 Then
                    frmInitialContact.CurrentInitialContact = initialContacts(0)
                End If
                frmInitialContact.ShowDialog()

            Catch exc As Exception
                Throw exc

            Finally
                frmInitialContact.Dispose()

            End Try
        End Sub
#End Region 'Initial Contact Procedures

#Region " Calendar Procedures "
        ''' <summary>
        ''' Colours calendar days from 15 days before pStartDate to 135 days after it. Business days
        ''' with hours are turquoise when booked with "Y", yellow when a resource is assigned,
        ''' otherwise white; business days without hours are gray, and holidays are painted red
        ''' last.
        ''' </summary>
        Private Sub UpdateCalendar(ByVal appointmentMasters As WIC.Calendar.AppointmentMasters, ByVal pStartDate As Date)
            Me.Cursor = Cursors.WaitCursor
            Dim datEndDate As Date
            Dim datStartDate As Date
            Dim businessDay As WIC.Calendar.BusinessDay
            Dim businessDayFilters As Filters
            Dim availabilityFilters As Filters
            Dim holiday As WIC.Calendar.Holiday

            Try
                datStartDate = pStartDate
                datStartDate = datStartDate.AddDays(-15)
                datEndDate = datStartDate.AddDays(150)
                ' Clears earlier colours so days that left the window or changed state do not keep
                ' a stale appearance.
                uclUltraCalendarLook.DaysOfYearLook.Reset()

                With appointmentMasters
                    For Each businessDay In .BusinessDays
                        If (businessDay.BusinessDate >= datStartDate) And (businessDay.BusinessDate <= datEndDate) Then
                            businessDayFilters = New Filters
                            businessDayFilters.Add(New Filter("BusinessDate", OperatorType.Equal, CType(businessDay.BusinessDate, Object)), ComparerType.And)
                            availabilityFilters = New Filters
                            availabilityFilters.Add(New Filter("AvailabilityDate", OperatorType.Equal, CType(businessDay.BusinessDate, Object)), ComparerType.And)

                            If appointmentMasters.BusinessHours.Contains(businessDayFilters) Then
                                ' A booked date only turns turquoise when its flag is "Y"; any
                                ' other flag leaves the reset appearance and skips the resource
                                ' check.
                                If mDatesBooked.Contains(businessDay.BusinessDate) Then
                                    If mDatesBooked(businessDay.BusinessDate) = "Y" Then
                                        uclUltraCalendarLook.DaysOfYearLook(businessDay.BusinessDate).Appearance.BackColor = Color.Turquoise
                                    End If
                                ElseIf IsResourceAssigned(appointmentMasters, businessDay.BusinessDate) Then
                                    uclUltraCalendarLook.DaysOfYearLook(businessDay.BusinessDate).Appearance.BackColor = Color.Yellow
                                Else
                                    uclUltraCalendarLook.DaysOfYearLook(businessDay.BusinessDate).Appearance.BackColor = Color.White
                                End If
                            Else
                                uclUltraCalendarLook.DaysOfYearLook(businessDay.BusinessDate).Appearance.BackColor = Color.Gray
                            End If
                        End If
                    Next

                    ' Holidays are handled after business days, so red overrides any colour given
                    ' above for the same date.
                    For Each holiday In .Holidays
                        If (holiday.HolidayDate >= datStartDate) And (holiday.HolidayDate <= datEndDate) Then
                            uclUltraCalendarLook.DaysOfYearLook(holiday.HolidayDate).Appearance.BackColor = Color.Red
                        End If
                    Next
                End With

            Catch ex As System.Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub
#End Region 'Calendar Procedures
    End Class
End Namespace
