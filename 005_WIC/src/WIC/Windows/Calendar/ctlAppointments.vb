' Shows a household's appointments and group-class enrollments in a DataGrid, and lets staff print
' a schedule, print a notice, reschedule or delete the selected row, or list every appointment.
' The host sets HouseholdId and IsValidCertification, then calls BindAppointmentGrid. That method
' fetches the rows, keeps those from today onward, formats them, binds them and sets the button
' state. Each button handler finds the selected row by casting the grid's DataSource back to
' ScheduleListItems and indexing it with CurrentRowIndex, so the grid must be bound before any
' handler runs. Reschedule and delete rebind afterwards, while View All swaps the data under the
' table style built by the last bind.
#Region " imports "

Option Explicit On 

Imports System.Globalization
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms.Form
Imports WIC.Calendar
Imports WIC.Common.Utilities
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.Shared.Security.ApplicationManager
Imports WIC.ServiceAgents.Instance
Imports WIC.Common.ResourceManager
Imports WIC.Participant.MemberListItem
Imports WIC.Windows.Common.GuiUtils

#End Region

Namespace WIC.Windows.Calendar
Public Class ctlAppointments
    Inherits System.Windows.Forms.UserControl

#Region " constants "

    ''' <summary>
    ''' Each column has a triple of constants: the ScheduleListItem property it binds to, the header
    ''' text, and the width as a string in the form AddColumnToTableStyle takes it.
    ''' </summary>
    Const MemberNameMappingColumn As String = "MemberName"
    Const MemberNameHeaderColumn As String = "Member Name"
    Const MemberNameWidthHeaderColumn As String = "120"
    Const ClinicMappingColumn As String = "ClinicName"
    Const ClinicHeaderColumn As String = "Clinic"
    Const ClinicWidthHeaderColumn As String = "160"
    Const ResourceMappingColumn As String = "Resourcename"
    Const ResourceHeaderColumn As String = "Resource"
    Const ResourceWidthHeaderColumn As String = "80"
    Const DateMappingColumn As String = "Date"
    Const DateHeaderColumn As String = "Date"
    Const DateWidthHeaderColumn As String = "70"
    Const TimeMappingColumn As String = "Time"
    Const TimeHeaderColumn As String = "Time"
    Const TimeWidthHeaderColumn As String = "60"
    Const AppointmentTypeMappingColumn As String = "Typedescription"
    Const AppointmentTypeHeaderColumn As String = "Appt Type"
    Const AppointmentTypeWidthHeaderColumn As String = "150"
    Const GroupTopicMappingColumn As String = "GroupTopic"
    Const GroupTopicHeaderColumn As String = "Group Topic"
    Const GroupTopicWidthHeaderColumn As String = "140"
    Const LanguageMappingColumn As String = "Language"
    Const LanguageHeaderColumn As String = "Language"
    Const LanguageWidthHeaderColumn As String = "80"
    Const RequestedDateMappingColumn As String = "CreateDate"
    Const RequestedDateHeaderColumn As String = "Requested Date"
    Const RequestedDateWidthHeaderColumn As String = "90"
    ''' <summary>
    ''' Kept and Missed Appt. Notice are shown as checkbox columns rather than text columns.
    ''' </summary>
    Const KeptMappingColumn As String = "IsScheduleKept"
    Const KeptHeaderColumn As String = "Kept"
    Const KeptWidthHeaderColumn As String = "50"
    Const ApptCommentMappingColumn As String = "AppointmentComments"
    Const ApptCommentHeaderColumn As String = "Appointment Comments"
    Const ApptCommentWidthHeaderColumn As String = "120"
    Const FollowDateMappingColumn As String = "FollowUpDt"
    Const FollowDateHeaderColumn As String = "Follow-up Date"
    Const FollowDateWidthHeaderColumn As String = "60"
    Const FollowCommentMappingColumn As String = "FollowupComments"
    Const FollowCommentHeaderColumn As String = "Follow-up Comments"
    Const FollowCommentWidthHeaderColumn As String = "120"
    Const MissedNoticeMappingColumn As String = "MissedAppointmentNotice"
    Const MissedNoticeHeaderColumn As String = "Missed Appt. Notice"
    Const MissedNoticeWidthHeaderColumn As String = "50"

#End Region

#Region " member variables "

    ''' <summary>
    ''' Backing field for StateWicId; it is public, so callers can also set it directly and skip the
    ''' property.
    ''' </summary>
    Public mStateWicId As String
    ''' <summary>
    ''' Both fetches key on this value, so it must be set before BindAppointmentGrid or View All
    ''' runs.
    ''' </summary>
    Public mHouseholdId As String

    ''' <summary>
    ''' Supplies message text by numeric id for the permission-denied and other-agency warnings.
    ''' </summary>
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mUtils As WIC.Common.Utilities
    ''' <summary>
    ''' Defaults to False, so BindAppointmentGrid keeps the action buttons disabled until the host
    ''' sets IsValidCertification to True.
    ''' </summary>
    Private mIsValidCert As Boolean

#End Region

#Region " constructors/destructors "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region " properties "

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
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
    ''' <summary>
    ''' Write-only, because only BindAppointmentGrid reads it, when deciding whether to enable the
    ''' action buttons.
    ''' </summary>
    Public WriteOnly Property IsValidCertification() As Boolean
        Set(ByVal Value As Boolean)
            mIsValidCert = Value
        End Set
    End Property

#End Region

#Region " public methods "

    ''' <summary>
    ''' Reloads the grid from the calendar service and resets the button state; reschedule and
    ''' delete also call it to refresh after a change. Row formatting is done on the list items
    ''' before binding, so the grid only displays prepared values.
    ''' </summary>
    Public Sub BindAppointmentGrid()
        Dim appointmentListItems As WIC.Calendar.ScheduleListItems
        Dim appointmentListItem As WIC.Calendar.ScheduleListItem
        Dim agencyId As String
        Dim clinicId As String
        Dim mFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim mUtils As WIC.Common.Utilities


        ' The schedule query is scoped to the logged-in staff member's agency.
        agencyId = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
        clinicId = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId

        ' Fetches the schedules for this household within that agency.
        appointmentListItems = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetSchedules(agencyId, String.Empty, Nothing, mHouseholdId, 0)
        ' Orders rows by ScheduledDateTime ascending, so the earliest appointment comes first.
        appointmentListItems.Sort("ScheduledDateTime", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
        ' Date.Today is midnight, so every row dated today passes, including appointments earlier
        ' today; anything dated yesterday or before is dropped.
        mFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("Date", DRALENIA.BPDS.DataAccess.OperatorType.GreaterThanOrEqual, Date.Today), DRALENIA.BPDS.DataAccess.ComparerType.And)
        appointmentListItems = appointmentListItems.Search(mFilters)

        For Each appointmentListItem In appointmentListItems
            ' Time is reformatted with the same conversion that View All applies, so both views
            ' show time the same way.
            appointmentListItem.Time = ConvertStringToTime(appointmentListItem.Time)

            ' A present initial gives "LastName, FirstName M."; when MiddleInitial is Nothing the
            ' result is "LastName, FirstName".
            If Not appointmentListItem.MiddleInitial Is Nothing Then
                appointmentListItem.MemberName = appointmentListItem.LastName & _
                ", " & appointmentListItem.FirstName & _
                " " & appointmentListItem.MiddleInitial & "."

            Else
                appointmentListItem.MemberName = appointmentListItem.LastName & _
                ", " & appointmentListItem.FirstName
            End If

            ' Reduces CreateDate to its short-date form (current culture), so the Requested Date
            ' column shows only the date.
            appointmentListItem.CreateDate = appointmentListItem.CreateDate.ToShortDateString
        Next

        ' Styles are cleared and the grid unbound before the new style is added, so repeated calls
        ' do not try to add a second table style with the same mapping name, which the DataGrid
        ' style collection rejects.
        Me.dgScheduleList.TableStyles.Clear()
        Me.dgScheduleList.DataSource = Nothing
        Call AddAppointmentColumnsToGrid()
        ' Binding after the style is added lets the style's MappingName match the list when the
        ' grid first lays out its columns.
        Me.dgScheduleList.DataSource = appointmentListItems
        Me.dgScheduleList.Refresh()


        ' selecting the first item in the grid
        If appointmentListItems.Count > 0 Then
            ' Makes row 0 current, because every button handler acts on CurrentRowIndex.
            Me.dgScheduleList.Select(0)
            ' Buttons are enabled only in Normal application mode and with a valid certification;
            ' in any other case they stay off even when rows exist.
            If ApplicationMode = ApplicationModeType.Normal AndAlso mIsValidCert = True Then
                EnableButtons(True)
            Else
                EnableButtons(False)
            End If
        Else
            ' With no rows there is nothing to act on, so the four row buttons are disabled.
            EnableButtons(False)
        End If

        mUtils = Nothing
        appointmentListItems = Nothing

    End Sub

#End Region

#Region " private methods "

    ''' <summary>
    ''' Builds the single table style for the grid. MappingName "ScheduleListItems" matches the type
    ''' name of the bound collection, which is how a DataGrid picks the style for a list data
    ''' source. Columns appear in the order they are added here.
    ''' </summary>
    Private Sub AddAppointmentColumnsToGrid()
        Dim tableStyle As DataGridTableStyle
        tableStyle = New DataGridTableStyle

        tableStyle.RowHeadersVisible = False
        tableStyle.MappingName = "ScheduleListItems"

        AddColumnToTableStyle(tableStyle, MemberNameMappingColumn, MemberNameHeaderColumn, MemberNameWidthHeaderColumn, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(tableStyle, ClinicMappingColumn, ClinicHeaderColumn, ClinicWidthHeaderColumn, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(tableStyle, ResourceMappingColumn, ResourceHeaderColumn, "80", "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(tableStyle, DateMappingColumn, DateHeaderColumn, DateWidthHeaderColumn, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(tableStyle, TimeMappingColumn, TimeHeaderColumn, "60", "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(tableStyle, AppointmentTypeMappingColumn, AppointmentTypeHeaderColumn, AppointmentTypeWidthHeaderColumn, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(tableStyle, GroupTopicMappingColumn, GroupTopicHeaderColumn, GroupTopicWidthHeaderColumn, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(tableStyle, LanguageMappingColumn, LanguageHeaderColumn, "80", "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(tableStyle, RequestedDateMappingColumn, RequestedDateHeaderColumn, RequestedDateWidthHeaderColumn, "", HorizontalAlignment.Left, False)
        AddCheckboxColumnToTableStyle(tableStyle, KeptMappingColumn, KeptHeaderColumn, KeptWidthHeaderColumn, True)
        AddColumnToTableStyle(tableStyle, ApptCommentMappingColumn, ApptCommentHeaderColumn, ApptCommentWidthHeaderColumn, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(tableStyle, FollowDateMappingColumn, FollowDateHeaderColumn, FollowDateWidthHeaderColumn, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(tableStyle, FollowCommentMappingColumn, FollowCommentHeaderColumn, FollowCommentWidthHeaderColumn, "", HorizontalAlignment.Left, False)
        AddCheckboxColumnToTableStyle(tableStyle, MissedNoticeMappingColumn, MissedNoticeHeaderColumn, MissedNoticeWidthHeaderColumn, True)

        Me.dgScheduleList.TableStyles.Add(tableStyle)
        ' Sorting by header click is allowed; navigation to child rows is turned off.
        Me.dgScheduleList.AllowSorting = True
        Me.dgScheduleList.AllowNavigation = False

        tableStyle = Nothing

    End Sub

    ''' <summary>
    ''' Enables or disables the four row-dependent buttons together. View All is forced on in every
    ''' case, so a user can always reload the full list even when the grid is empty.
    ''' </summary>
    Public Sub EnableButtons(ByVal flag As Boolean)

        Me.btnPrintSchedule.Enabled = flag
        Me.btnApptNotice.Enabled = flag
        Me.btnRescheduleAppt.Enabled = flag
        Me.btnDeleteAppointment.Enabled = flag
        Me.btnViewAll.Enabled = True


    End Sub

    ''' <summary>
    ''' Unbinds the grid, drops its styles and disables the row buttons, leaving the grid empty
    ''' until the next bind. Delete calls it just before BindAppointmentGrid.
    ''' </summary>
    Private Sub ClearDataGrid()
        Try
            Me.dgScheduleList.DataSource = Nothing
            Me.dgScheduleList.TableStyles.Clear()
            EnableButtons(False)
        Catch e As Exception
            Throw e
        End Try

    End Sub

    ''' <summary>
    ''' Opens the participant schedule dialog for the member on the selected row, passing only
    ''' StateWicId and HouseholdId. The form is disposed in Finally whether the dialog succeeds or
    ''' throws.
    ''' </summary>
    Private Sub btnPrintSchedule_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintSchedule.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmGenerateSchedule As New frmGenerateParticipantAppointmentSchedule
        Try
            Dim memberListItem As New WIC.Participant.MemberListItem
            ' The selected row is found by casting the DataSource back to ScheduleListItems and
            ' indexing it with CurrentRowIndex.
            memberListItem.StateWicId = CType(Me.dgScheduleList.DataSource, WIC.Calendar.ScheduleListItems).Item(Me.dgScheduleList.CurrentRowIndex).StateWicId
            memberListItem.HouseholdId = CType(Me.dgScheduleList.DataSource, WIC.Calendar.ScheduleListItems).Item(Me.dgScheduleList.CurrentRowIndex).Householdid
            frmGenerateSchedule.MemberListItem = memberListItem
            frmGenerateSchedule.ShowDialog()
        Catch ex As Exception
            Throw ex
        Finally
            'cleanup 
            frmGenerateSchedule.Dispose()
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Prints an appointment notice for the selected row only. Fields are copied from the
    ''' ScheduleListItem into a new AppointmentListItem, which is wrapped in a one-item
    ''' AppointmentListItems for the notice form.
    ''' </summary>
    Private Sub btnApptNotice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApptNotice.Click

        Me.Cursor = Cursors.WaitCursor
        Dim appointmentNotice As New frmGenerateAppointmentNotice
        Dim appointments As New WIC.Calendar.AppointmentListItems
        Dim appointment As New WIC.Calendar.AppointmentListItem
        Dim appointmentListItem As WIC.Calendar.ScheduleListItem
        Try
            ' get the selected item from the data grid
            appointmentListItem = CType(dgScheduleList.DataSource, WIC.Calendar.ScheduleListItems)(dgScheduleList.CurrentRowIndex)
            ' populate the data for the report
            appointment.AppointmentDate = appointmentListItem.Date
            ' Date and Time come from the row as displayed, so Time is the already-converted value
            ' set during binding.
            appointment.AppointmentResourceId = appointmentListItem.AppointmentResourceId
            appointment.AppointmentTime = appointmentListItem.Time
            appointment.AgencyId = appointmentListItem.AgencyId
            appointment.ClinicId = appointmentListItem.ClinicId
            appointment.LanguagePreferred = appointmentListItem.LanguagePreferred
            appointment.ClinicName = appointmentListItem.ClinicName
            appointment.TypeDescription = appointmentListItem.Typedescription
            appointment.MemberName = appointmentListItem.MemberName
            appointment.StateWicId = appointmentListItem.StateWicId
            appointment.GroupTopic = appointmentListItem.GroupTopic
            appointments.Add(appointment)

            appointmentNotice.AppointmentListItems = appointments
            ' Selects the plain notice report rather than another notice type.
            appointmentNotice.AppointmentNoticeReportType = AppointmentNoticeReportTypeEnum.anrNotice
            ' need to set the clinic ID to the clinic ID of the appointment being rescheduled
            appointmentNotice.AppointmentRescheduleToClinic = appointmentListItem.ClinicId

            ' The report is generated only when the dialog returns OK; Cancel closes without
            ' printing.
            If appointmentNotice.ShowDialog() = DialogResult.OK Then
                appointmentNotice.GenerateNoticeReport()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' clean up 
            appointments = Nothing
            appointment = Nothing
            appointmentListItem = Nothing
            appointmentNotice.Dispose()

        End Try
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the reschedule form for the selected row after two checks: the user needs Write access
    ''' to the scheduling feature, and the row's agency must equal the staff member's agency. The
    ''' form is set up differently for a group class and a single appointment. Any exception goes to
    ''' the parent form's handler instead of propagating.
    ''' </summary>
    Private Sub btnRescheduleAppt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRescheduleAppt.Click

        Me.Cursor = Cursors.WaitCursor
        Dim appt As ScheduleListItem

        Try
            ' Without Write permission the user gets message 5001 with "#MSG#" replaced by message
            ' 5006.
            If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.frmAppointmentsToSchedule) Then
                appt = CType(Me.dgScheduleList.DataSource, WIC.Calendar.ScheduleListItems).Item(Me.dgScheduleList.CurrentRowIndex)
                ' String.Equals is an ordinal, case-sensitive comparison; a row from another
                ' agency shows message 10601 instead.
                If appt.AgencyId.Equals(CurrentStaffMember.Location.AgencyId) Then
                    Dim rescheduleAppointment As New frmAppointmentsToSchedule
                    rescheduleAppointment.Mode = FormModeEnum.fmReschedule
                    rescheduleAppointment.HouseHoldId = appt.Householdid
                    'If this is a group class that's being rescheduled, we need to treat it differently
                    If appt.GroupTopic <> "" Then
                        ' A non-empty GroupTopic marks a group class. VB string <> treats
                        ' Nothing as "", so a row with no GroupTopic is rescheduled as an
                        ' appointment.
                        rescheduleAppointment.RescheduleAppointmentType = frmAppointmentsToSchedule.RescheduleTypeEnum.GroupClass
                        rescheduleAppointment.StateWicId = CType(Me.dgScheduleList.DataSource, WIC.Calendar.ScheduleListItems).Item(Me.dgScheduleList.CurrentRowIndex).StateWicId
                        Dim classScheds As New WIC.Calendar.ClassScheduleListItems
                        ' Loads the class schedules for the row's clinic, household and date, to
                        ' find the enrollment being moved.
                        classScheds = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetClassSchedules(CurrentStaffMember.Location.AgencyId, appt.ClinicId, appt.Householdid, appt.Date)
                        For Each classSchedItem As WIC.Calendar.ClassScheduleListItem In classScheds
                            ' The first class schedule whose EnrollmentId equals the row's Id
                            ' becomes the original; when none matches,
                            ' OriginalClassScheduleListItem is left unset.
                            If classSchedItem.EnrollmentId = appt.Id Then
                                rescheduleAppointment.OriginalClassScheduleListItem = classSchedItem
                                Exit For
                            End If
                        Next
                    Else
                        rescheduleAppointment.RescheduleAppointmentType = frmAppointmentsToSchedule.RescheduleTypeEnum.Appointment
                        rescheduleAppointment.StateWicId = appt.StateWicId
                        Dim mSchedList As New WIC.Calendar.ScheduleListItems
                        Dim mOriginalAppointment As WIC.Calendar.Appointment
                        ' Loads the full appointment by Id, then replaces its Comments with the
                        ' row's prescreening comments before handing it to the form.
                        mOriginalAppointment = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetAppointment(appt.Id)
                        mOriginalAppointment.Comments = appt.Prescreeningcomments
                        rescheduleAppointment.OriginalAppointment = mOriginalAppointment
                        ' The selected row is also passed on, wrapped in a one-item list inside an
                        ' AppointmentInfo.
                        mSchedList.Add(appt)
                        Dim appointmentInfo As New WIC.Calendar.AppointmentInfo
                        appointmentInfo.ScheduleListItems = mSchedList
                        rescheduleAppointment.OriginalAppointmentInfo = appointmentInfo
                    End If
                    rescheduleAppointment.ShowDialog()
                    ' The grid is rebound after the dialog closes, whatever its result, so any
                    ' change made in the form shows up.
                    BindAppointmentGrid()
                Else
                    MsgBox(mResourceManager.GetString(10601D), MsgBoxStyle.Exclamation, Me.Text)
                End If
            Else
                '...the user does not have appropriate permissions
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5006D)), _
                   MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            ' ParentForm must be a DRALENIA.BPDS Form for errors to be reported. Any other host
            ' makes this cast fail.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            appt = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected row as either an appointment or a group class after the user confirms,
    ''' then reloads the grid. It uses the same permission check and error routing as reschedule.
    ''' </summary>
    Private Sub btnDeleteAppointment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteAppointment.Click
        ' Comments : Perform deletion on confirmation.
        '            Rebind the screen with the deletion performed.

        Me.Cursor = Cursors.WaitCursor
        Dim message As String
        Dim schedules As WIC.Calendar.ScheduleListItems = New WIC.Calendar.ScheduleListItems
        Dim mAppointmentsList As WIC.Calendar.ScheduleListItems = New WIC.Calendar.ScheduleListItems
        Dim appt As WIC.Calendar.ScheduleListItem
        Dim resourceManager As New WIC.Common.ResourceManager
        Dim mFilter As New DRALENIA.BPDS.DataAccess.Filters
        Dim delScheduleType As WIC.Calendar.ScheduleTypeEnum
        Try
            If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.frmAppointmentsToSchedule) Then
                schedules = CType(Me.dgScheduleList.DataSource, WIC.Calendar.ScheduleListItems)
                appt = schedules.Item(Me.dgScheduleList.CurrentRowIndex)
                ' VB string equality treats Nothing as "", so a row with no GroupTopic is deleted
                ' as an appointment.
                If appt.GroupTopic = "" Then
                    ' The placeholders {appointmentdate} and {appointmenttime} in message 10284
                    ' are filled from the row; CType turns the date into text using the current
                    ' culture.
                    message = resourceManager.GetString(10284D).Replace("{appointmentdate}", CType(appt.Date, String)).Replace("{appointmenttime}", appt.Time)
                    delScheduleType = WIC.Calendar.ScheduleTypeEnum.Appointment
                Else
                    delScheduleType = WIC.Calendar.ScheduleTypeEnum.GroupClass
                    ' Group classes use message 10285 with {classdate} and {classtime}
                    ' placeholders.
                    message = resourceManager.GetString(10285D).Replace("{classdate}", CType(appt.Date, String)).Replace("{classtime}", appt.Time)
                End If
                ' The confirmation title comes from the direct Parent control's text. Only OK
                ' deletes; Cancel leaves the data untouched.
                If MsgBox(message, MsgBoxStyle.OkCancel, Me.Parent.Text) = MsgBoxResult.Ok Then
                    ' After the delete, the grid is emptied and rebound so the removed row
                    ' disappears.
                    WIC.ServiceAgents.Instance.CalendarServicesAgent.DeleteAppointment(delScheduleType, appt.Id)
                    Call ClearDataGrid()
                    Call BindAppointmentGrid()
                    Me.dgScheduleList.Refresh()
                End If
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5006D)), _
                      MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            resourceManager = Nothing
            appt = Nothing
            schedules = Nothing
            mAppointmentsList = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Re-enables the row buttons when the selection changes. Only the application mode is checked
    ''' here; the certification flag is not consulted.
    ''' </summary>
    Private Sub dgOutreachList_CurrentCellChanged() Handles dgScheduleList.SelectionChanged

        If ApplicationMode = ApplicationModeType.Normal Then
            EnableButtons(True)
        End If

    End Sub

    ''' <summary>
    ''' Replaces the grid contents with every schedule for the household: no agency scope and no
    ''' today-onward filter. Errors go to the parent form's handler.
    ''' </summary>
    Private Sub btnViewAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewAll.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim appointmentListItems As WIC.Calendar.ScheduleListItems
            Dim appointmentListItem As WIC.Calendar.ScheduleListItem

            ' Fetches every schedule for the household, with no agency argument.
            appointmentListItems = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetSchedulesAll(mHouseholdId)
            appointmentListItems.Sort("ScheduledDateTime", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            For Each appointmentListItem In appointmentListItems
                If Not appointmentListItem.MiddleInitial Is Nothing Then
                    appointmentListItem.MemberName = appointmentListItem.LastName & _
                    ", " & appointmentListItem.FirstName & _
                    " " & appointmentListItem.MiddleInitial & "."

                Else
                    ' Names are built with the same "LastName, FirstName M." rule as in
                    ' BindAppointmentGrid.
                    appointmentListItem.MemberName = appointmentListItem.LastName & _
                    ", " & appointmentListItem.FirstName
                End If
                ' Appointment dates are being displayed with the  hours , minutes and am pm so we grab the
                ' time part they originally inputed by utilizing the ConvertStringToTime()
                appointmentListItem.Time = WIC.Common.Utilities.ConvertStringToTime(appointmentListItem.Time)
            Next

            ' Only the data source is swapped; the table style from the last BindAppointmentGrid
            ' stays and still matches the ScheduleListItems type. CreateDate is not shortened in
            ' this path.
            Me.dgScheduleList.DataSource = Nothing
            Me.dgScheduleList.DataSource = appointmentListItems
            Me.dgScheduleList.Refresh()

            ' Unlike BindAppointmentGrid, enabling here depends only on Normal mode; with no rows,
            ' the four row buttons are disabled and View All stays on.
            If appointmentListItems.Count > 0 Then
                Me.dgScheduleList.Select(0)
                If ApplicationMode = ApplicationModeType.Normal Then
                    EnableButtons(True)
                End If
            Else
                EnableButtons(False)
            End If

            appointmentListItems = Nothing

        Catch ex As Exception

            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns True on the first row of AppointmentsForResource that passes the resource test and
    ''' one of the four time tests below. It returns False when no such row exists.
    ''' </summary>
    Private Function HasOverLappingAppointments(ByRef currentAppointment As WIC.Calendar.ScheduleListItem, ByRef AppointmentsForResource As WIC.Calendar.ScheduleListItems) As Boolean
        ' Comments : This function determines if there is any overlapping appointment for the same resouce on the same date
        Dim appointmentListItems As WIC.Calendar.ScheduleListItems
        Dim appointmentListItem As WIC.Calendar.ScheduleListItem
        Dim mFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim result As Boolean = False

        ' get the list of all the appointments with resourceid matching the resource id of the current appointment resource id
        mFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ResourceColumn", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, currentAppointment.ResourceColumn), DRALENIA.BPDS.DataAccess.ComparerType.And)
        ' Search narrows the list to rows whose ResourceColumn equals the current appointment's.
        appointmentListItems = AppointmentsForResource.Search(mFilters)

        ' if no other appointments with the matching resource id found then return false
        '     right away and do not enter the compare logic
        If appointmentListItems.Count > 0 Then
            For Each appointmentListItem In appointmentListItems
                If appointmentListItem.ResourceColumn - currentAppointment.ResourceColumn = -1 Then
                    ' there are 4 cases where an overlap can occur
                    ' 1) If start time or end time of any one of the appointment falls within the start and end time of the other
                    ' 2) If the start times are same for both the appointments
                    ' 3) If one appt starts in mid and ends after the end of the other appt
                    ' 4) If one appointment goes inbetween the other appointments
                    ' this condition handles case 1
                    If currentAppointment.StartTime >= appointmentListItem.StartTime And currentAppointment.EndTime <= appointmentListItem.EndTime Then
                        ' this condition handles case 2 , 3 and 4
                    ElseIf (currentAppointment.StartTime <= appointmentListItem.StartTime And currentAppointment.EndTime > appointmentListItem.StartTime And currentAppointment.EndTime < appointmentListItem.EndTime) Then
                    ElseIf currentAppointment.StartTime <= appointmentListItem.StartTime And currentAppointment.EndTime >= appointmentListItem.EndTime Then
                    ElseIf currentAppointment.StartTime >= appointmentListItem.StartTime And currentAppointment.StartTime <= appointmentListItem.EndTime And currentAppointment.EndTime > appointmentListItem.EndTime Then
                    Else
                        ' No test matched, so the next row is checked. For example, current
                        ' 10:00–10:30 against another 9:00–9:30 fails all four tests.
                        Continue For
                    End If
                    ' Any matching test lands here and ends the loop. For example, current
                    ' 9:00–9:30 against another 9:15–10:00 matches the second test. Current
                    ' 9:30–10:00 against another 9:00–9:30 matches the fourth test, because a
                    ' start equal to the other's end counts.
                    result = True
                    Exit For
                End If
            Next
        End If
        ' Stays False when the filtered list is empty or no row matched.
        Return result


    End Function

    ''' <summary>
    ''' Repaints the grid on every scroll.
    ''' </summary>
    Private Sub dgScheduleList_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgScheduleList.Scroll
        Me.dgScheduleList.Refresh()
    End Sub


#End Region

End Class
End Namespace
