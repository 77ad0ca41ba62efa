' Schedules an appointment for the household member and resource the user picked in the time-slot
' grid, then checks it against what is already booked and confirms it. ScheduleAppointment reads
' the active grid cell and the form's combo boxes, fills CurrentAppointment (through
' AssignAppointmentValues) and a new ScheduleListItem, and asks GetResourceColumn which sub-column
' of the resource the new item goes in. GetResourceColumn also reloads the day's list items into
' mAppointmentInfo.ScheduleListItems and mOriginalScheduleListItems, and sets OverBooked and
' IsScheduled. ScheduleAppointment reads those results afterwards. Once confirmed, the item is
' added to the shown list, and individual appointments stacked to the right of a moved
' appointment's old slot are shifted one column left. LoadMonth, LoadViewBy and
' RefreshCalendarandControls fill the month and view-by lists and reload the calendar's
' appointment masters.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Windows.Common.ScheduleControls
Imports DRALENIA.BPDS.Windows.Common.Forms
Imports Infragistics.Win.UltraWinMaskedEdit
Imports System.Drawing.Printing
Imports WIC.Windows.Reporting
Imports WIC.Windows.Common
Imports WIC.Windows.Common.Interfaces
Imports Infragistics.Win.UltraWinSchedule
Imports WIC.Common
Imports WIC.Calendar
Imports WIC.Calendar.Common
Imports WIC.LocalCache
Imports System.Text
Imports WIC.Participant
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms.Messages



Namespace WIC.Windows.Calendar

    Partial Public Class frmAppointmentScheduling
        Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Controls"

#End Region

#Region "Private Members"

#End Region

#Region "Private Methods"

        ''' <summary>
        ''' Each check ends the method with a message before anything is saved: a Time column was
        ''' picked, the start is in the past, a group conflict was declined, the member is already
        ''' booked in the grid, or the member is already booked on the server. Only after all of
        ''' these does the confirm form open, and it is this form that decides whether the item is
        ''' added to the list.
        ''' </summary>
        Private Sub ScheduleAppointment()
            Dim intResourceID As Integer
            Dim intColumn As Integer
            Dim intTimeInterval As Integer
            Dim strTreatmentTime As String
            Dim splayedwicid As String
            Dim dtApptTime As DateTime
            Dim taAppointments As New DataTable()
            Dim i As Integer
            Dim j As Integer
            Dim introw As Integer
            Dim strExistingEndTime As String
            Dim strExistAppTime As String
            Dim strApptStartTime As String
            Dim intHour As Integer
            Dim intMin As Integer
            Dim currentListItems As ScheduleListItems
            Dim strOverbookedApptTime As String
            Dim groupAppointment As Boolean
            Dim appointmentExists As Boolean
            ' The confirm form is filled field by field during the checks. It is only shown in the
            ' IsScheduled and not-scheduled branches near the end, so the overbooked path never
            ' opens it.
            Dim err As frmConfirmAppointment = New frmConfirmAppointment

            appointmentExists = False
            Const GRIDCOLINDEXNAME As Integer = 0

            Try
                'This module is called when the user has selected
                'the time slot in the calendar and is trying to
                'schedule an appointment.  We must do the following
                'steps however during development thought it best to step
                'through to provide better comments and for easier readability.

                currentListItems = mAppointmentInfo.ScheduleListItems


                'The user has selected a cell in the resource
                'column and row, this is to schedule the appointment
                'in the appropriate resource time column.

                introw = Me.dgscheduleappts.ActiveCell.Row.Index

                intColumn = Me.dgscheduleappts.ActiveCell.Column.Index


                ' Grid columns and mBuildDataTable columns share one index, so the caption of the
                ' table column is the resource shown in the clicked grid column.
                mResourceName = mBuildDataTable.Columns(intColumn).Caption

                ' Get ResourceId Id for the Time Slice column selected by the user
                intResourceID = GetResourceIdForColumn(intColumn)

                'Now get the starting appointment time

                Dim strtime As String

                ' Column 0 of each row holds the slot's start time as text. The end time adds
                ' cboDuration minutes and round-trips through ToShortTimeString, so dtApptTime
                ' keeps only a time of day, e.g. 9:30 AM plus 30 gives 10:00 AM.
                strtime = CStr(Me.dgscheduleappts.Rows(introw).Cells(GRIDCOLINDEXNAME).Value)


                ' Get the appointment duration, then add that to start Date Time to 
                ' Calculate the end time. Have to convert to string and back to short time
                ' because of the date.

                dtApptTime = CDate(CDate(strtime).AddMinutes(CInt(Me.cboDuration.Text)).ToShortTimeString)



                Dim strbSplayedwicid As New StringBuilder(cboMember.Text.Substring(cboMember.Text.IndexOf("-") + 1))
                splayedwicid = strbSplayedwicid.Append("(" + cboWicStatus.Text.Trim + ")").Append("{" + cboApptType.Text.Trim + "}").ToString

                'Assign the appointment values to the instance of the  class appointment 
                AssignAppointmentValues()

                'check if the user is modifying an existing 
                'appointment. If yes, then store the original values

                If OriginalAppointment IsNot Nothing Then

                    'The ID for this appointment will be the same
                    'So assign the existing appt id, so that we do an update in the database


                    CurrentAppointment.AppointmentId = OriginalAppointment.AppointmentId

                    'we need to store the original appointment values in confirm appointment class for modify.

                    err.OriginalClinicName = Me.lblOrigClinicValue.Text

                    err.OriginalWicCategory = Me.lblWic.Text

                    err.OriginalAppointment = OriginalAppointment

                    err.OriginalResource = Me.lblResource.Text.Trim
                End If

                'Check if the user has selected time column
                If dgscheduleappts.Rows(introw).Cells(intColumn).Column.Header.Caption.StartsWith("Time") Then
                    ' A header beginning with "Time" means the clicked cell is the time column
                    ' itself, not a resource, so the message is shown with the resource name left
                    ' blank.
                    MsgBox(mResourceManager.GetString(10305).Replace(oldValue:="<ResourceName>", newValue:="").Replace(oldValue:="<Startingtime>", newValue:=strtime).Replace(oldValue:="<Endingtime>", newValue:=CStr(dtApptTime)).Replace(oldValue:="<Date>", newValue:=CStr(umvAppointmentCalendar.CalendarInfo.ActiveDay.Date)), MsgBoxStyle.Information, MyBase.Text)
                    Exit Sub
                End If

                'Check to insure that the start time has not past today.

                If CDate(strtime) < CDate(Now.ToShortTimeString) And Today = umvAppointmentCalendar.CalendarInfo.ActiveDay.Date Then
                    ' Only times of day are compared, and only when the active day is today. A
                    ' past time on any other day passes.
                    MsgBox(mResourceManager.GetString(10366), MsgBoxStyle.OkOnly, MyBase.Text)
                    Exit Sub
                End If


                'Get the duration divided with view by.
                intTimeInterval = CInt(CInt(cboDuration.Text) / CInt(cboViewBy.SelectedValue.ToString))

                '************Checking for group appointment
                For j = 1 To dgscheduleappts.ActiveCell.Row.Cells.Count - 1

                    Dim existingapp As Infragistics.Win.UltraWinGrid.UltraGridRow


                    ' intTimeInterval is how many grid rows the duration covers. CInt rounds the
                    ' quotient, e.g. 30 / 15 gives 2 rows and 20 / 15 gives 1. When those rows
                    ' would run past mTimeSlices.Count, the scan of that column is skipped.
                    If (intTimeInterval + introw) <= mTimeSlices.Count Then

                        For i = 0 To intTimeInterval - 1

                            existingapp = dgscheduleappts.Rows(introw + i)
                            ''get the current selected time.

                            If existingapp.Cells(j).Tag IsNot Nothing Then

                                ' A cell Tag starting with the member's selected value marks a
                                ' slot where this member is already shown. Only those cells lead
                                ' to the group check.
                                If existingapp.Cells(j).Tag.ToString.Trim.StartsWith(cboMember.SelectedValue.ToString().Trim) Then
                                    'existing appointment with start and end time. It should be in string and it should be start and end time of the row.
                                    strExistingEndTime = CStr(strtime) + " - " + dtApptTime.ToShortTimeString

                                    'check for group appointment
                                    If Me.IsGroupScheduleAppointment(cboMember.SelectedValue.ToString().Trim, WIC.Common.Utilities.ConvertTimeToString(CDate(strtime)), WIC.Common.Utilities.ConvertTimeToString(CDate(dtApptTime.ToShortTimeString))) Then

                                        groupAppointment = True

                                        ' This leaves only the row loop. The outer column loop
                                        ' carries on, but groupAppointment stays True once it is
                                        ' set.
                                        Exit For
                                    End If
                                End If
                            End If

                        Next

                    End If

                Next
                '*******************Checking individual for override
                strTreatmentTime = mScheduledApptStartTime + " - " + mScheduledApptEndTime

                If groupAppointment Then

                    ' The question defaults to No, and any answer other than Yes stops scheduling.
                    If MsgBox(mResourceManager.GetString(10303).Replace(oldValue:="<Member>", newValue:=Me.cboMember.Text.Substring(Me.cboMember.Text.IndexOf("-") + 1)).Replace(oldValue:="<Time>", newValue:=strTreatmentTime).Replace(oldValue:="<Date>", newValue:=CStr(Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date)), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, MyBase.Text) <> MsgBoxResult.Yes Then

                        Exit Sub

                    End If

                End If

                strExistAppTime = CStr(strtime).Trim()

                strExistAppTime = strExistAppTime.Replace(":", "").Replace("AM", "").Replace("PM", "").Trim()

                ' intHour holds the whole start time as digits, not an hour: a short time such as
                ' 9:30 AM becomes 930. AM and PM are dropped, so 9:30 AM and 9:30 PM give the same
                ' number.
                intHour = Integer.Parse(strExistAppTime)

                strExistAppTime = CStr(dtApptTime.ToShortTimeString).Trim()

                strExistAppTime = strExistAppTime.Replace(":", "").Replace("AM", "").Replace("PM", "").Trim()

                ' intMin likewise holds the whole end time as digits, e.g. 10:00 AM gives 1000.
                intMin = Integer.Parse(strExistAppTime)

                For j = 1 To dgscheduleappts.ActiveCell.Row.Cells.Count - 1

                    Dim existingapp As Infragistics.Win.UltraWinGrid.UltraGridRow

                    If (intTimeInterval + introw) <= mTimeSlices.Count Then

                        For i = 0 To intTimeInterval - 1

                            existingapp = dgscheduleappts.Rows(introw + i)
                            ''get the current selected time.

                            If existingapp.Cells(j).Tag IsNot Nothing Then

                                If existingapp.Cells(j).Tag.ToString.Trim.StartsWith(cboMember.SelectedValue.ToString().Trim) Then

                                    strExistAppTime = strExistAppTime.Replace(":", "").Replace("AM", "").Replace("PM", "").Trim()

                                    strExistAppTime = CStr(dtApptTime.ToShortTimeString).Trim()

                                    strExistAppTime = strExistAppTime.Replace(":", "").Replace("AM", "").Replace("PM", "").Trim()

                                    ' The first grid cell of this member whose start and end
                                    ' digits IsAppointmentScheduled reports as booked stops the
                                    ' method with message 10304.
                                    If IsAppointmentScheduled(cboMember.SelectedValue.ToString().Trim, intHour, intMin) Then

                                        strOverbookedApptTime = CStr(strtime) + " - " + dtApptTime.ToShortTimeString

                                        MsgBox(mResourceManager.GetString(10304).Replace(oldValue:="<Member>", newValue:=Me.cboMember.Text.Substring(Me.cboMember.Text.IndexOf("-") + 1)).Replace(oldValue:="<Time>", newValue:=strOverbookedApptTime).Replace(oldValue:="<Date>", newValue:=CStr(Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date)), MsgBoxStyle.Exclamation, MyBase.Text)
                                        Exit Sub
                                    End If


                                End If
                            End If

                        Next

                    End If

                Next



                ' app is the list item shown in the appointment list. It is only added to the list
                ' if the confirm form returns OK.
                Dim app As New WIC.Calendar.ScheduleListItem

                CurrentAppointment.ResourceId = intResourceID

                err.CurrentClinicName = Me.cboClinic.Text.Substring(Me.cboClinic.SelectedText.IndexOf("  - ") + 1)
                err.CurrentWicCategory = Me.cboWicStatus.Text.ToString

                err.CurrentDate = CStr(umvAppointmentCalendar.CalendarInfo.ActiveDay.Date)

                err.CurrentTime = WIC.Common.Utilities.ConvertTimeToString(CDate(strtime))

                err.CurrentResource = Me.mResourceName


                CurrentAppointment.AppointmentTime = WIC.Common.Utilities.ConvertTimeToString(CDate(strtime))

                ' The State WIC id is taken from the member text before the first "-", less one
                ' character, e.g. "12345 - Jane" gives "12345". Text without a "-" makes Substring
                ' throw ArgumentOutOfRangeException.
                CurrentAppointment.StateWicId = Me.cboMember.Text.Substring(0, Me.cboMember.Text.IndexOf("-") - 1).Trim()
                CurrentAppointment.Comments = txtComments.Text.Trim

                err.CurrentAppointment = CurrentAppointment

                err.ParticipantName = cboMember.Text.Substring(cboMember.Text.IndexOf("  - ") + 1)

                err.AppointmentType = Me.cboApptType.Text.ToString

                app.Date = Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date
                app.AgencyId = mCurrentAgencyId
                app.ClinicId = mCurrentClinicId
                app.Householdid = mHouseholdId
                ' The member name is everything after the first "-", trimmed, e.g. "Jane".
                app.MemberName = cboMember.Text.Substring(cboMember.Text.IndexOf("-") + 1).Trim()
                app.WicStatus = cboWicStatus.Text
                app.StateWicId = Me.cboMember.Text.Substring(0, Me.cboMember.Text.IndexOf("-") - 1).Trim()

                app.AppointmentComments = txtComments.Text.Trim

                app.Typedescription = Me.cboApptType.Text

                app.Time = WIC.Common.Utilities.ConvertTimeToString(CDate(strtime))
                app.Duration = CInt(Me.cboDuration.Text)
                ' This call is made only after app's date, time and duration are set, because it
                ' compares app's StartTime and EndTime with existing items. It also replaces
                ' mAppointmentInfo.ScheduleListItems and mOriginalScheduleListItems and resets
                ' OverBooked and IsScheduled, which the steps below read.
                CurrentAppointment.ResourceColumn = GetResourceColumn(CurrentAppointment.ResourceId, app)


                app.ResourceColumn = CurrentAppointment.ResourceColumn



                ' The server check covers the member's appointments on the active day that the
                ' grid may not show. A hit shows the same message 10304 as the grid check and
                ' stops.
                If ServiceAgents.Instance.CalendarServicesAgent().IsAppointmentScheduledByStatewicid(cboMember.SelectedValue.ToString().Trim, umvAppointmentCalendar.CalendarInfo.ActiveDay.Date, WIC.Common.Utilities.ConvertTimeToString(CDate(strtime)), CInt(Me.cboDuration.Text)) Then
                    strApptStartTime = CStr(strtime) + " - " + dtApptTime.ToShortTimeString
                    appointmentExists = True
                    MsgBox(mResourceManager.GetString(10304).Replace(oldValue:="<Member>", newValue:=Me.cboMember.Text.Substring(Me.cboMember.Text.IndexOf("-") + 1)).Replace(oldValue:="<Time>", newValue:=strApptStartTime).Replace(oldValue:="<Date>", newValue:=CStr(Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date)), MsgBoxStyle.Exclamation, MyBase.Text)
                    Exit Sub
                End If

                ' IsScheduled may already be True from GetResourceColumn. Only when it is not does
                ' the service decide, from the resource id as text and the start and end times.
                If Not Me.IsScheduled Then

                    Dim sch As Boolean = False


                    ' Check number of household members scheduled for an appointment.

                    sch = ServiceAgents.Instance.CalendarServicesAgent().AppointmentsScheduledForResourceDateTimeDuration(mCurrentAgencyId, mCurrentClinicId, umvAppointmentCalendar.CalendarInfo.ActiveDay.Date, CStr(CurrentAppointment.ResourceId), True, WIC.Common.Utilities.ConvertTimeToString(CDate(strtime)), WIC.Common.Utilities.ConvertTimeToString(dtApptTime))

                    Me.IsScheduled = sch

                End If


                err.OverBooked = Me.IsScheduled

                err.IsGroupAppointment = groupAppointment


                err.TimeSpan = CStr(dtApptTime)

                err.Appointmentexists = appointmentExists

                err.ScheduleListItem = app

                err.ConfirmAppointmentInfo = mAppointmentInfo
                err.ConfirmOriginalScheduleListItems = mOriginalScheduleListItems
                err.ResourceName = mResourceName

                ' On overbooking only message 10579 is shown. The confirm form is not opened and
                ' no item is added, and control goes on to the column shift below.
                If Me.OverBooked Then

                    If MsgBox(mResourceManager.GetString(10579), MsgBoxStyle.OkCancel, MyBase.Text) = 0 Then

                        Exit Sub

                    End If

                ElseIf Me.IsScheduled Then

                    ' Group and individual conflicts use different message texts (10307 and
                    ' 10306). In both, any answer but OK stops scheduling.
                    If Not groupAppointment = True Then

                        If MsgBox(mResourceManager.GetString(10306).Replace(oldValue:="<ResourceName>", newValue:=Me.mResourceName).Replace(oldValue:="<Startingtime>", newValue:=strtime).Replace(oldValue:="<Endingtime>", newValue:=dtApptTime.ToShortTimeString).Replace(oldValue:="<Date>", newValue:=CStr(Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date)), MsgBoxStyle.OkCancel, MyBase.Text) <> MsgBoxResult.Ok Then

                            Exit Sub

                        End If

                    Else

                        If MsgBox(mResourceManager.GetString(10307).Replace(oldValue:="<ResourceName>", newValue:=Me.mResourceName).Replace(oldValue:="<Startingtime>", newValue:=strtime).Replace(oldValue:="<Endingtime>", newValue:=dtApptTime.ToShortTimeString).Replace(oldValue:="<Date>", newValue:=CStr(Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date)), MsgBoxStyle.OkCancel, MyBase.Text) <> MsgBoxResult.Ok Then

                            Exit Sub

                        End If

                    End If

                    Dim appcolname As String = Me.mBuildDataTable.Columns(intColumn).ColumnName

                    Dim intColumnIndex As Integer
                    intColumnIndex = GetColumnIndex(appcolname)

                    If err.ShowDialog() = DialogResult.OK Then

                        If mGivenMemberHadAppoinmentScheduled = False Then
                            ' The flag stays True once set: it becomes True the first time the
                            ' confirmed appointment's State WIC id equals mStateWicId.
                            mGivenMemberHadAppoinmentScheduled = (mStateWicId = err.CurrentAppointment.StateWicId)
                        End If
                        app.Resourcename = mResourceName

                        app.AppointmentResourceId = intResourceID

                        app.Id = err.CurrentAppointment.AppointmentId

                        app.ResourceColumn = err.CurrentAppointment.ResourceColumn

                        ' In this branch the shown list becomes the resource-filtered list from
                        ' GetResourceColumn plus the new item, instead of the whole day's list.
                        Me.mAppointmentInfo.ScheduleListItems = mOriginalScheduleListItems

                        ' DirectCast works only if the collection derives from ArrayList. Any
                        ' other type throws InvalidCastException.
                        DirectCast(Me.mAppointmentInfo.ScheduleListItems, ArrayList).Add(app)

                        CType(Me.mAppointmentInfo.ScheduleListItems, BusinessObjectCollection).Sort("Resourcename", SortDirection.Ascending)
                        ShowAppointmentListItems()

                    End If

                Else


                    ' Here the new item joins the whole day's list that GetResourceColumn loaded
                    ' for every resource. The list is then sorted by resource name and redrawn.
                    If err.ShowDialog() = DialogResult.OK Then

                        If mGivenMemberHadAppoinmentScheduled = False Then
                            mGivenMemberHadAppoinmentScheduled = (mStateWicId = err.CurrentAppointment.StateWicId)
                        End If

                        app.Id = err.CurrentAppointment.AppointmentId

                        app.Resourcename = mResourceName

                        app.AppointmentResourceId = intResourceID

                        app.ResourceColumn = err.CurrentAppointment.ResourceColumn
                        Me.mAppointmentInfo.ScheduleListItems.Add(app)

                        CType(Me.mAppointmentInfo.ScheduleListItems, BusinessObjectCollection).Sort("Resourcename", SortDirection.Ascending)
                        ShowAppointmentListItems()

                    End If

                End If

                ' This block runs when an existing appointment was being changed, whether or not
                ' the confirm form returned OK. It moves individual appointments that were stacked
                ' to the right of the old slot one column to the left.
                If Not IsNothing(mOriginalAppointment) Then

                    With Me.mOriginalAppointment

                        Dim search As ScheduleListItems = ServiceAgents.Instance.CalendarServicesAgent().GetScheduleListItems(.AgencyId, .ClinicId, .ApptDate, .ApptDate)

                        Dim listRes As String = ""

                        If Not IsNothing(search) AndAlso search.Count > 0 Then

                            Dim searchFilters As New Filters

                            ' Only items for app's resource with an empty GroupTopic are moved, so
                            ' group appointments keep their columns.
                            searchFilters.Add(New Filter("AppointmentResourceId", OperatorType.Equal, app.AppointmentResourceId), ComparerType.[And])

                            searchFilters.Add(New Filter("GroupTopic", OperatorType.Equal, ""), ComparerType.[And])

                            search = CType(search.Search(searchFilters), ScheduleListItems)

                            Dim ai As ScheduleListItem


                            If search.Count > 0 Then

                                For Each ai In search

                                    ' Only items in columns beyond both column 1 and the original
                                    ' appointment's column can move left.
                                    If ai.ResourceColumn > 1 AndAlso ai.ResourceColumn > .ResourceColumn Then


                                        ' The four branches accept any overlap with the original
                                        ' slot, including end-to-start contact. For an original
                                        ' slot of 9:00-9:30, an item at 9:15-9:45 matches the
                                        ' fourth branch, an item at 9:30-10:00 also matches it,
                                        ' and an item at 10:00-10:30 reaches Continue For.
                                        If ai.StartTime >= .StartTime And ai.EndTime <= .EndTime Then

                                        ElseIf ai.StartTime <= .StartTime And ai.EndTime > .StartTime And ai.EndTime < .EndTime Then

                                        ElseIf ai.StartTime <= .StartTime And ai.EndTime >= .EndTime Then

                                        ElseIf ai.StartTime >= .StartTime And ai.StartTime <= .EndTime And ai.EndTime > .EndTime Then

                                        Else

                                            Continue For

                                        End If


                                        ' An item is moved only if HasOverLappingAppointments
                                        ' reports no overlap within the filtered items. Its
                                        ' ResourceColumn is lowered in the local copy as well, so
                                        ' later HasOverLappingAppointments calls in this loop see
                                        ' the new column.
                                        If Not HasOverLappingAppointments(ai, search) Then

                                            If listRes.Trim.Length > 0 Then
                                                listRes &= ","
                                            End If

                                            listRes &= ai.Id.ToString

                                            ai.ResourceColumn -= 1

                                        End If
                                    End If

                                Next

                            End If

                            If listRes.Trim.Length > 0 Then
                                ' All moved ids go to the service in one comma-separated call,
                                ' e.g. "12,15".
                                ServiceAgents.Instance.CalendarServicesAgent.DecrementResourceColumn(listRes)
                            End If

                        End If
                    End With


                End If

                Return

            Catch e As Exception

                ' Any failure, including one from the service calls, reaches the caller after
                ' being rethrown.
                Throw e

            Finally

            End Try

        End Sub


        ''' <summary>
        ''' Finds the highest ResourceColumn used by the resource among the given items, with 1 as
        ''' the lowest result. An empty list, or no item for the resource, returns 1.
        ''' </summary>
        Private Function GetMaxResourceColumn(ByVal resourceId As Integer, ByVal originalScheduleListItems As ScheduleListItems) As Integer

            Dim intColumn As Integer = 1

            Dim Filters As New Filters

            Filters.Add(New Filter("AppointmentResourceId", OperatorType.Equal, resourceId), ComparerType.[And])

            Dim scheduleItem As ScheduleListItem

            For Each scheduleItem In originalScheduleListItems.Search(Filters)

                If scheduleItem.AppointmentResourceId = resourceId AndAlso intColumn < scheduleItem.ResourceColumn Then
                    intColumn = scheduleItem.ResourceColumn
                End If
            Next

            Return intColumn

        End Function

        ''' <summary>
        ''' Picks the first resource sub-column whose items do not overlap currentScheduleListItem.
        ''' If every used column overlaps, it picks one past the highest. It sets IsScheduled when
        ''' any used column overlaps, and sets OverBooked when the column count outgrows
        ''' arrScheduled.
        ''' </summary>
        Public Function GetResourceColumn(ByVal resourceId As Integer, ByVal currentScheduleListItem As ScheduleListItem) As Integer

            Dim returnColIndex As Integer
            Dim maxColIndex As Integer
            Dim otherColIndex As Integer = 0
            Dim Filters As New Filters

            Const resVal As Integer = 5

            ' The upper bound resVal gives indices 0 to 5. Index 0 is unused, so columns 1 to 5
            ' can be tracked.
            Dim arrScheduled(resVal) As Boolean

            Try

                Filters.Add(New Filter("AppointmentResourceId", OperatorType.Equal, resourceId), ComparerType.[And])

                Dim originalScheduleListItem As ScheduleListItem

                'to get the time blocks selected date
                Dim selectedTimeBlockDate As DateTime = Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date

                Dim dateStart As DateTime
                Dim dateEnd As DateTime

                dateStart = New DateTime(selectedTimeBlockDate.Year, selectedTimeBlockDate.Month, selectedTimeBlockDate.Day, 0, 0, 0)

                ' The fetch window runs from 22:00 on the day before the selected date to 23:59:59
                ' on the selected date.
                dateStart = dateStart.AddHours(-2)

                dateEnd = New DateTime(selectedTimeBlockDate.Year, selectedTimeBlockDate.Month, selectedTimeBlockDate.Day, 23, 59, 59)

                ' This overwrites the form's day list for every resource.
                ' mOriginalScheduleListItems keeps only this resource's items, and
                ' ScheduleAppointment later shows one or the other.
                Me.mAppointmentInfo.ScheduleListItems = ServiceAgents.Instance.CalendarServicesAgent().GetScheduleListItems(mCurrentAgencyId, mCurrentClinicId, dateStart, dateEnd)

                mOriginalScheduleListItems = CType(Me.mAppointmentInfo.ScheduleListItems.Search(Filters), ScheduleListItems)

                For Each originalScheduleListItem In mOriginalScheduleListItems
                    ' otherColIndex ends as the highest column in use for the resource, or 0 when
                    ' it has no items.
                    If originalScheduleListItem.AppointmentResourceId = resourceId AndAlso otherColIndex < originalScheduleListItem.ResourceColumn Then
                        otherColIndex = originalScheduleListItem.ResourceColumn
                    End If
                Next

                'Then initialize
                Me.OverBooked = False
                Me.IsScheduled = False


                If otherColIndex > 0 Then

                    For i As Integer = 1 To otherColIndex

                        For Each originalScheduleListItem In mOriginalScheduleListItems


                            If originalScheduleListItem.AppointmentResourceId = resourceId AndAlso i = originalScheduleListItem.ResourceColumn Then

                                ' Overlap means the new start lies in [start, end), the new end
                                ' lies in (start, end], or the new item encloses the existing one.
                                ' For an existing item at 9:00-9:30, a new 9:30-10:00 does not
                                ' overlap and a new 9:20-9:40 does.
                                If currentScheduleListItem.StartTime >= originalScheduleListItem.StartTime And currentScheduleListItem.StartTime < originalScheduleListItem.EndTime Then

                                ElseIf currentScheduleListItem.EndTime > originalScheduleListItem.StartTime And currentScheduleListItem.EndTime <= originalScheduleListItem.EndTime Then

                                ElseIf currentScheduleListItem.StartTime < originalScheduleListItem.StartTime And currentScheduleListItem.EndTime > originalScheduleListItem.EndTime Then

                                Else

                                    Continue For

                                End If

                                arrScheduled(i) = True
                            End If

                        Next

                    Next

                    ' The first free column is returned even if earlier columns were busy, and
                    ' IsScheduled then stays True. With column 1 busy and column 2 free, the
                    ' result is 2 with IsScheduled True. With columns 1 and 2 both busy, the
                    ' result is 3.
                    For intIndex As Integer = 1 To otherColIndex
                        If arrScheduled(intIndex) Then
                            If intIndex = otherColIndex Then
                                Me.IsScheduled = True
                                maxColIndex = otherColIndex + 1
                            Else
                                Me.IsScheduled = True
                                maxColIndex = otherColIndex

                            End If

                        Else
                            returnColIndex = intIndex
                            Return returnColIndex
                        End If

                    Next

                    Return maxColIndex

                End If

                ' A resource with no items in the window always gets column 1.
                Return otherColIndex + 1

            Catch ex As Exception

                'More resource columns than allowed means the resource is overbooked
                If TypeOf ex Is IndexOutOfRangeException Then
                    ' Reached when an index past 5 hits arrScheduled. The value returned is
                    ' whatever maxColIndex held, which is 0 if the throw came from the first loop.
                    Me.OverBooked = True
                    Me.IsScheduled = False
                    Return maxColIndex
                End If
                Throw

            End Try

            Return returnColIndex

        End Function

        ''' <summary>
        ''' Fills cboMonth from the cached Months dictionary, sorted by SortValue, selects the
        ''' current month, and then points the calendar at today.
        ''' </summary>
        Private Sub LoadMonth()

            Dim lstMonth As DictionaryListItems

            Try
                ' The handler is detached so that setting DataSource and SelectedValue does not
                ' run cboMonth_SelectedIndexChanged.
                RemoveHandler cboMonth.SelectedIndexChanged, AddressOf cboMonth_SelectedIndexChanged

                lstMonth = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.Months, False, False)

                lstMonth.Sort("SortValue", SortDirection.Ascending)

                With Me.cboMonth
                    .BindingContext = New BindingContext()

                    .DataSource = lstMonth
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                End With

                ' The month is matched by ExternalID against the month number as unpadded text,
                ' e.g. "3" for March.
                Me.cboMonth.SelectedValue = CInt(DateAndTime.Month(DateAndTime.Today)).ToString

            Catch x As Exception

                Throw x
            Finally


                lstMonth = Nothing

            End Try

            ' These two calls follow the Try block. An exception rethrown above skips them, which
            ' leaves the handler detached.
            AddHandler cboMonth.SelectedIndexChanged, AddressOf cboMonth_SelectedIndexChanged
            SetCalendarMonth(DateAndTime.Now.Date)

        End Sub



        ''' <summary>
        ''' Makes a fresh CurrentAppointment, so that values from an earlier attempt do not carry
        ''' over. ScheduleAppointment sets the id, resource, time, State WIC id and comments
        ''' afterwards. CInt throws if the duration or type value is not numeric.
        ''' </summary>
        Private Sub AssignAppointmentValues()

            Dim index As Integer = dgscheduleappts.ActiveCell.Row.Index

            CurrentAppointment = New Appointment()
            CurrentAppointment.AgencyId = mCurrentAgencyId
            CurrentAppointment.ClinicId = mCurrentClinicId
            CurrentAppointment.AppointmentTypeId = CInt(Me.cboApptType.SelectedValue.ToString())

            'Date and time
            CurrentAppointment.ApptDate = Me.umvAppointmentCalendar.CalendarInfo.ActiveDay.Date

            CurrentAppointment.Duration = CInt(Me.cboDuration.Text)

            CurrentAppointment.HouseholdId = mHouseholdId

        End Sub


        ''' <summary>
        ''' Reloads the household's appointment masters for the calendar's MinDate to MaxDate range
        ''' and redraws them. adjustDatesToZero runs in between the load and the redraw.
        ''' </summary>
        Private Sub RefreshCalendarandControls()

            Dim startdate As Date
            Dim enddate As Date

            startdate = Me.umvAppointmentCalendar.CalendarInfo.MinDate

            enddate = Me.umvAppointmentCalendar.CalendarInfo.MaxDate

            'Newly Added scheduled  Appointments 

            Me.mAppointmentInfo.AppointmentMasters = WIC.ServiceAgents.Instance.CalendarServicesAgent.getAppointmentMasters(mCurrentAgencyId, mCurrentClinicId, mHouseholdId, startdate, enddate)

            adjustDatesToZero()

            'Reload calendar controls
            ShowAppointmentMasters(Me.mAppointmentInfo.AppointmentMasters)

        End Sub


        ''' <summary>
        ''' Fills cboViewBy with four fixed slot sizes. ScheduleAppointment divides the duration by
        ''' the selected value to get the number of rows an appointment spans.
        ''' </summary>
        Private Sub LoadViewBy()

            Dim list As DictionaryListItems = New DictionaryListItems()

            Dim listItem As DictionaryListItem = New DictionaryListItem()

            listItem = New DictionaryListItem()
            ' Each ExternalID is the slot length in minutes, and ScheduleAppointment reads it with
            ' CInt, so it must stay numeric text.
            listItem.ExternalID = "5"
            listItem.Description = "5 Minutes"
            list.Add(listItem)

            listItem = New DictionaryListItem()
            listItem.ExternalID = "15"
            listItem.Description = "15 Minutes"
            list.Add(listItem)

            listItem = New DictionaryListItem()
            listItem.ExternalID = "30"
            listItem.Description = "1/2 Hour"
            list.Add(listItem)

            listItem = New DictionaryListItem()
            listItem.ExternalID = "60"
            listItem.Description = "Hour"
            list.Add(listItem)

            RemoveHandler cboViewBy.SelectedIndexChanged, AddressOf cboViewBy_SelectedIndexChanged

            With Me.cboViewBy

                .BindingContext = New BindingContext()

                .DataSource = list

                .DisplayMember = "Description"

                .ValueMember = "ExternalID"

            End With

            ' Index 1 selects 15 minutes. It is set while the handler is detached, so
            ' cboViewBy_SelectedIndexChanged does not run for it.
            Me.cboViewBy.SelectedIndex = 1

            list = Nothing

            listItem = Nothing

            AddHandler cboViewBy.SelectedIndexChanged, AddressOf cboViewBy_SelectedIndexChanged

        End Sub

#End Region
    End Class

End Namespace
