' Shows a confirmation dialog for booking a new appointment, or for moving an existing one, and
' saves it when the user accepts. The caller fills the public properties before showing the form.
' Load then fills the labels, shrinks the form when there is no original appointment, and picks
' the notice-timing default from the user's printer settings. btnOK_Click checks whether the
' participant is already booked, checks for resource overlap, and asks GetResourceColumn for a
' calendar column. GetResourceColumn also sets the shared mOverBook and IsScheduled flags that the
' later prompts read, so it must run before them. The click then saves through the calendar
' service, optionally generates appointment and termination notices, and sets DialogResult to OK.
Imports WIC.Calendar
Imports Infragistics.Win.UltraWinGrid
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Utilities
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports WIC.Shared.Settings
Imports WIC.LocalCache.Dictionary
Imports WIC.Reporting
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess


Namespace WIC.Windows.Calendar


    ''' <summary>
    ''' Summary of frmConfirmAppointment.
    ''' </summary>
    Partial Public Class frmConfirmAppointment

        Inherits DRALENIA.BPDS.Windows.Forms.Form

        ''' <summary>
        ''' Only the designer controls are built here; the caller's property values are read later,
        ''' in Load and in the OK handler.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            InitializeComponent()
        End Sub

        ''' <summary>
        ''' The title for the form screen.
        ''' </summary>
        ''' <remarks>Constant added to avoid hardcoding.</remarks>
        Private Const ScheduleTitle As String = "Confirm Appointment Selection"
        Private Const ReScheduleTitle As String = "Confirm Appointment Rescheduling"
        Private Const ScheduleText As String = "Do you wish to schedule the following appointment?"
        Private Const RescheduleText As String = "Do you wish to reschedule the following appointment?"
        ''' <summary>
        ''' IsPrinterSet treats a printer whose name equals this text as no printer being chosen.
        ''' </summary>
        Private Const NoPrinterValue As String = "[None]"

#Region " Private Member Variables "
        ''' <summary>
        ''' Nothing means a new booking; any other value switches the title, help topic, visible
        ''' panels and notice mode to rescheduling.
        ''' </summary>
        Private mOriginalAppointment As Appointment
        ''' <summary>
        ''' Must be set before the form loads, because DisplayAppointmentDetails and btnOK_Click use
        ''' it without a null check.
        ''' </summary>
        Private mCurrentAppointment As Appointment
        ''' <summary>
        ''' Expected to hold text, then a "-", then the member name. Load keeps what follows the
        ''' dash and one more character, so "12345 - Jane" is shown as "Jane".
        ''' </summary>
        Private mParticipantName As String
        Private mAppointmentType As String
        Private mOriginalClinicName As String
        Private mOriginalWicCategory As String
        Private mOriginalDate As String
        Private mOriginalTime As String
        Private mOriginalResource As String
        Private mCurrentClinicName As String
        Private mCurrentWicCategory As String
        ''' <summary>
        ''' The "To" date label is formatted from mCurrentAppointment.ApptDate, not from this
        ''' string.
        ''' </summary>
        Private mCurrentDate As String
        ''' <summary>
        ''' The "To" time label and the service calls use this value, not
        ''' mCurrentAppointment.AppointmentTime, so the caller must keep the two consistent.
        ''' </summary>
        Private mCurrentTime As String
        Private mCurrentResource As String
        ''' <summary>
        ''' Height captured in Load before the panels are hidden; DisplayAppointmentDetails compares
        ''' against it so the resize is applied only once in each direction.
        ''' </summary>
        Private InitialHeight As Integer
        ''' <summary>
        ''' Supplied by the caller; when True the resource-overlap query and the IsScheduled prompt
        ''' are both skipped.
        ''' </summary>
        Private mOverBooked As Boolean = False
        Private mIsGroupAppointment As Boolean = False
        Private mResourceManager As New ResourceManager()
        ''' <summary>
        ''' End time of the slot as text. It is shown as the end time in the prompts and parsed with
        ''' CDate for the overlap query, so it must parse as a time.
        ''' </summary>
        Private mTimeSpan As String
        ''' <summary>
        ''' When True the caller has already accepted a booking for this participant, and the
        ''' duplicate-booking check is skipped.
        ''' </summary>
        Private mAppointmentExists As Boolean = False

        ''' <summary>
        ''' The slot being booked; GetResourceColumn compares its StartTime and EndTime with the
        ''' resource's existing items.
        ''' </summary>
        Private mScheduleListItem As New ScheduleListItem
        ''' <summary>
        ''' GetResourceColumn replaces its ScheduleListItems with the clinic's items for the
        ''' appointment day on each call.
        ''' </summary>
        Private mConfirmAppointmentInfo As New AppointmentInfo
        ''' <summary>
        ''' Replaced by GetResourceColumn with the subset of the day's items that belong to the
        ''' chosen resource.
        ''' </summary>
        Private mConfirmOriginalScheduleListItems As New ScheduleListItems
        ''' <summary>
        ''' Set by GetResourceColumn when the slot overlaps an item in at least one of the
        ''' resource's columns; btnOK_Click then asks the user to confirm.
        ''' </summary>
        Private mIsScheduled As Boolean
        Private mResourceName As String = String.Empty
        ''' <summary>
        ''' Not the same flag as mOverBooked. Only GetResourceColumn sets it, when the column search
        ''' passes the tracked columns. btnOK_Click then shows its own confirmation and leaves
        ''' ResourceColumn on the appointment unchanged.
        ''' </summary>
        Private mOverBook As Boolean = False
        Private mEndTime As String
#End Region

        Public Property ConfirmAppointmentInfo() As AppointmentInfo
            Get
                Return mConfirmAppointmentInfo
            End Get
            Set(ByVal Value As AppointmentInfo)
                mConfirmAppointmentInfo = Value
            End Set
        End Property

        Public Property ConfirmOriginalScheduleListItems() As ScheduleListItems
            Get
                Return mConfirmOriginalScheduleListItems
            End Get
            Set(ByVal Value As ScheduleListItems)
                mConfirmOriginalScheduleListItems = Value
            End Set
        End Property

#Region " Public Properties "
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

        Public Property ScheduleListItem() As ScheduleListItem
            Get
                Return mScheduleListItem
            End Get
            Set(ByVal Value As ScheduleListItem)
                mScheduleListItem = Value
            End Set
        End Property

        Public Property ParticipantName() As String
            Get
                Return mParticipantName
            End Get
            Set(ByVal Value As String)
                mParticipantName = Value
            End Set
        End Property

        Public Property AppointmentType() As String
            Get
                Return mAppointmentType
            End Get
            Set(ByVal Value As String)
                mAppointmentType = Value
            End Set
        End Property

        Public Property OriginalClinicName() As String
            Get
                Return mOriginalClinicName
            End Get
            Set(ByVal Value As String)
                mOriginalClinicName = Value
            End Set
        End Property

        Public Property OriginalWicCategory() As String
            Get
                Return mOriginalWicCategory
            End Get
            Set(ByVal Value As String)
                mOriginalWicCategory = Value
            End Set
        End Property

        Public Property OriginalDate() As String
            Get
                Return mOriginalDate
            End Get
            Set(ByVal Value As String)
                mOriginalDate = Value
            End Set
        End Property

        Public Property OriginalTime() As String
            Get
                Return mOriginalTime
            End Get
            Set(ByVal Value As String)
                mOriginalTime = Value
            End Set
        End Property

        Public Property OriginalResource() As String
            Get
                Return mOriginalResource
            End Get
            Set(ByVal Value As String)
                mOriginalResource = Value
            End Set
        End Property


        Public Property CurrentClinicName() As String
            Get
                Return mCurrentClinicName
            End Get
            Set(ByVal Value As String)
                mCurrentClinicName = Value
            End Set
        End Property

        Public Property CurrentWicCategory() As String
            Get
                Return mCurrentWicCategory
            End Get
            Set(ByVal Value As String)
                mCurrentWicCategory = Value
            End Set
        End Property

        Public Property CurrentDate() As String
            Get
                Return mCurrentDate
            End Get
            Set(ByVal Value As String)
                mCurrentDate = Value
            End Set
        End Property

        Public Property CurrentTime() As String
            Get
                Return mCurrentTime
            End Get
            Set(ByVal Value As String)
                mCurrentTime = Value
            End Set
        End Property

        Public Property CurrentResource() As String
            Get
                Return mCurrentResource
            End Get
            Set(ByVal Value As String)
                mCurrentResource = Value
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

        Public Property IsGroupAppointment() As Boolean
            Get
                Return mIsGroupAppointment
            End Get
            Set(ByVal Value As Boolean)
                mIsGroupAppointment = Value
            End Set
        End Property

        ''' <summary>
        ''' Backs mAppointmentExists; set it to True to skip the participant duplicate check in
        ''' btnOK_Click.
        ''' </summary>
        Public Property Appointmentexists() As Boolean
            Get
                Return mAppointmentExists
            End Get
            Set(ByVal Value As Boolean)
                mAppointmentExists = Value
            End Set
        End Property

        ''' <summary>
        ''' Must hold a time string CDate can parse, because btnOK_Click converts it to send to the
        ''' overlap query.
        ''' </summary>
        Public Property TimeSpan() As String
            Get
                Return mTimeSpan
            End Get
            Set(ByVal Value As String)
                mTimeSpan = Value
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

        Public Property ResourceName() As String
            Get
                Return mResourceName

            End Get
            Set(ByVal Value As String)
                mResourceName = Value
            End Set
        End Property


#End Region

#Region " Private Methods "

        ''' <summary>
        ''' Switches the layout between schedule and reschedule modes by hiding or showing the
        ''' "From" and "To" panels, then fills the "To" labels in both modes.
        ''' </summary>
        Private Sub DisplayAppointmentDetails()
            Dim dtAppointmentEndTime As Date
            If (mOriginalAppointment Is Nothing) Then
                Me.Text = ScheduleTitle
                pnlFromDetails.Visible = False
                pnlTo.Visible = False
                ' The form shrinks only while it is still at its initial height, so a repeat call
                ' does not shrink it twice. With InitialHeight 400 and panels of 80 and 40, the
                ' form becomes 280.
                If (Me.Height = InitialHeight) Then
                    Me.Height = Me.Height - (pnlFromDetails.Height + pnlTo.Height)
                End If
            Else
                Me.Text = ReScheduleTitle

                lblFromClinicVal.Text = mOriginalClinicName
                lblFromWicCategoryVal.Text = mOriginalWicCategory
                lblFromApptDateVal.Text = Format(mOriginalAppointment.ApptDate, "MM/dd/yyyy")
                ' End time is the start time plus Duration minutes. A start of 9:30 AM with
                ' Duration 30 gives 10:00 AM, and the label reads "9:30 AM - 10:00 AM" in a US
                ' culture.
                dtAppointmentEndTime = CDate(ConvertStringToTime(mOriginalAppointment.AppointmentTime)).AddMinutes(mOriginalAppointment.Duration)
                lblFromApptTimeVal.Text = ConvertStringToTime(mOriginalAppointment.AppointmentTime) & " - " & dtAppointmentEndTime.ToShortTimeString
                lblFromResourceVal.Text = mOriginalResource
                pnlFromDetails.Visible = True
                pnlTo.Visible = True
                ' The hidden panels' height is added back only if an earlier call removed it, so
                ' 280 returns to 400.
                If (Me.Height <> InitialHeight) Then
                    Me.Height = Me.Height + (pnlFromDetails.Height + pnlTo.Height)
                End If
            End If

            lblToClinicVal.Text = mCurrentClinicName
            lblToWicCategoryVal.Text = mCurrentWicCategory
            lblToApptDateVal.Text = Format(mCurrentAppointment.ApptDate, "MM/dd/yyyy")
            ' Uses the current appointment's Duration with the CurrentTime string, so the range
            ' reflects the new slot.
            dtAppointmentEndTime = CDate(ConvertStringToTime(mCurrentTime)).AddMinutes(mCurrentAppointment.Duration)
            lblToApptTimeVal.Text = ConvertStringToTime(mCurrentTime) & " - " & dtAppointmentEndTime.ToShortTimeString
            lblToResourceVal.Text = mCurrentResource

        End Sub

        ''' <summary>
        ''' Reports whether the user's default settings include a Local printer with a name other
        ''' than "[None]". It stops at the first match and returns False when there is none.
        ''' Exceptions are passed up; Load catches them.
        ''' </summary>
        Private Function IsPrinterSet() As Boolean
            Dim authenMgr As New AuthenticationManager
            Dim settingsMgr As New SettingsManager
            Dim userSetng As UserSettings
            Dim printerSetng As PrinterSettings

            Try
                Dim printerFound As Boolean = False
                userSetng = settingsMgr.GetSettings(authenMgr.CurrentUser.UserId)
                printerSetng = userSetng.DefaultSettings.PrinterSettings
                Dim pSetng As PrinterSetting
                For Each pSetng In printerSetng
                    ' Network printers never count, even when one is named.
                    If pSetng.PrinterType = PrinterType.Local And Not pSetng.PrinterName = NoPrinterValue Then
                        printerFound = True
                        Exit For
                    End If
                Next
                Return (printerFound)
            Catch ex As Exception
                Throw (ex)
            Finally
                userSetng = Nothing

                authenMgr = Nothing
                settingsMgr = Nothing
                authenMgr = Nothing
            End Try
        End Function
#End Region

        ''' <summary>
        ''' The order matters here: InitialHeight is captured before DisplayAppointmentDetails
        ''' resizes the form, and the radio defaults are set after the layout is done.
        ''' </summary>
        Private Sub frmConfirmAppointment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Me.Cursor = Cursors.WaitCursor

            If (mOriginalAppointment Is Nothing) Then
                ' The help topic follows the same mode test as the title, Nothing meaning a new
                ' booking.
                HelpProvider1.SetHelpKeyword(Me, "Clinic/Confirm_Scheduled_Appointment_SCREEN.htm")
            Else
                HelpProvider1.SetHelpKeyword(Me, "Clinic/Confirm_Rescheduled_Appointment_SCREEN.htm")
            End If
            ' The help file is looked up in a help folder next to the application's base
            ' directory, one level up.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

            Dim loadResourceManager As ResourceManager = New ResourceManager()
            Try
                ' The icon comes from the shared resource manager by numeric ID.
                Me.Icon = loadResourceManager.GetIcon(4039D)
                ' Set ConfirmAppointment screen options
                ' get member name to display by removing StateWicId
                lblParticipantVal.Text = Mid(mParticipantName, mParticipantName.IndexOf("-") + 3)
                lblApptTypeVal.Text = mAppointmentType
                InitialHeight = Me.Height
                DisplayAppointmentDetails()
                Me.StartPosition = FormStartPosition.CenterScreen
                ' The radios start enabled only if the designer leaves the checkbox checked, since
                ' the CheckedChanged handler does not run for the initial state.
                radNow.Enabled = chkGenApptNotice.Checked
                radLater.Enabled = chkGenApptNotice.Checked

                ' Both radios are cleared first, so exactly one is checked below.
                radNow.Checked = False
                radLater.Checked = False

                ' Defaults to printing now when a local printer is set up, otherwise to queuing
                ' the notice for later.
                If IsPrinterSet() Then
                    radNow.Checked = True
                Else
                    radLater.Checked = True
                End If
            Catch ex As Exception
                ' Display any errors
                HandleException(ex, Me.Text)
            Finally
                loadResourceManager = Nothing
                Me.Cursor = Cursors.Default
            End Try
        End Sub



        ''' <summary>
        ''' Runs checks, column assignment and save in a fixed order. Every early Exit Sub leaves
        ''' DialogResult unset, so the dialog stays open and nothing is saved.
        ''' </summary>
        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
            Me.Cursor = Cursors.WaitCursor
            Try
                Dim OverlappingAppointment As Boolean = False
                Dim ResourceColumn As String
                Dim AppointmentEndTime As String
                ' Asks the service whether this participant already has an appointment at the same
                ' date, time and duration, and stops with a warning if so.
                If (Not Appointmentexists) Then
                    If Instance.CalendarServicesAgent().IsAppointmentScheduledByStatewicid(mCurrentAppointment.StateWicId, mCurrentAppointment.ApptDate, mCurrentTime, mCurrentAppointment.Duration) Then
                        AppointmentEndTime = CurrentTime & " - " & TimeSpan
                        ' The member name is the text after the first "-", so "12345 - Jane" gives
                        ' " Jane".
                        MsgBox(mResourceManager.GetString(10304D).Replace("<Member>", ParticipantName.Substring(ParticipantName.IndexOf("-") + 1)).Replace("<Time>", AppointmentEndTime).Replace("<Date>", mCurrentAppointment.ApptDate), MsgBoxStyle.Exclamation, Me.Text)
                        Exit Sub
                    End If
                End If

                ' Resource overlap is checked only when the caller has not already marked the slot
                ' as overbooked.
                If Not mOverBooked Then

                    ' TimeSpan is parsed with CDate and turned back into the service's time-string
                    ' format to give the end of the queried range.
                    OverlappingAppointment = Instance.CalendarServicesAgent().AppointmentsScheduledForResourceDateTimeDuration(mCurrentAppointment.AgencyId, mCurrentAppointment.ClinicId, mCurrentAppointment.ApptDate, mCurrentAppointment.ResourceId, True, mCurrentTime, ConvertTimeToString(CDate(TimeSpan)))

                    ' Group and individual bookings use different confirmation texts; choosing
                    ' anything other than OK cancels the whole save.
                    If OverlappingAppointment Then
                        If Not IsGroupAppointment Then
                            If MsgBox(mResourceManager.GetString(10306D).Replace("<ResourceName>", ResourceName).Replace("<Startingtime>", ConvertStringToTime(CurrentTime)).Replace("<Endingtime>", TimeSpan).Replace("<Date>", mCurrentAppointment.ApptDate), MsgBoxStyle.OkCancel, Me.Text) <> MsgBoxResult.Ok Then
                                Exit Sub
                            End If
                        Else
                            If MsgBox(mResourceManager.GetString(10307D).Replace("<ResourceName>", ResourceName).Replace("<Startingtime>", ConvertStringToTime(CurrentTime)).Replace("<Endingtime>", TimeSpan).Replace("<Date>", mCurrentAppointment.ApptDate), MsgBoxStyle.OkCancel, Me.Text) <> MsgBoxResult.Ok Then
                                Exit Sub
                            End If
                        End If
                    End If

                End If
                ResourceColumn = String.Empty
                ' Must run before mOverBook and IsScheduled are read below, because
                ' GetResourceColumn resets and then sets both.
                ResourceColumn = CStr(GetResourceColumn(mCurrentAppointment.ResourceId, ScheduleListItem))
                ' When the column search ran past the tracked columns, the user confirms
                ' overbooking, and the appointment's ResourceColumn is left unchanged.
                If mOverBook Then
                    If (MsgBox(mResourceManager.GetString(10579D), MsgBoxStyle.OkCancel, Me.Text) <> MsgBoxResult.Ok) Then
                        Exit Sub
                    End If
                Else
                    ' This prompt is shown only when the overlap prompt above was not shown, so
                    ' the user is not asked twice about the same slot.
                    If Not OverlappingAppointment And (Not mOverBooked) Then
                        If IsScheduled Then
                            If Not IsGroupAppointment Then
                                If MsgBox(mResourceManager.GetString(10306D).Replace("<ResourceName>", ResourceName).Replace("<Startingtime>", ConvertStringToTime(CurrentTime)).Replace("<Endingtime>", TimeSpan).Replace("<Date>", mCurrentAppointment.ApptDate), MsgBoxStyle.OkCancel, Me.Text) <> MsgBoxResult.Ok Then
                                    Exit Sub
                                End If
                            Else
                                If MsgBox(mResourceManager.GetString(10307D).Replace("<ResourceName>", ResourceName).Replace("<Startingtime>", ConvertStringToTime(CurrentTime)).Replace("<Endingtime>", TimeSpan).Replace("<Date>", mCurrentAppointment.ApptDate), MsgBoxStyle.OkCancel, Me.Text) <> MsgBoxResult.Ok Then
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                    ' Stores the chosen column on the appointment before it is saved in either
                    ' branch below.
                    mCurrentAppointment.ResourceColumn = CInt(Val(ResourceColumn))
                End If

                'Queue Appointment Notice
                If (CurrentAppointment.IsNew Or CurrentAppointment.PropertyValuesHaveChanged) AndAlso
                    (chkGenApptNotice.Checked And radLater.Checked) Then
                    ' The queued flag is set before the save, so it is stored with the
                    ' appointment. It is set only for new or changed appointments when "later" is
                    ' selected.
                    mCurrentAppointment.IsNoticeQueued = True
                End If
                ' Generate Appt Notice
                If chkGenApptNotice.Checked And radNow.Checked Then
                    ' Generate Appt notice if it s indicated then save the appointment
                    Dim frmGenerateAppointmentNotice As New frmGenerateAppointmentNotice
                    ' In this branch the appointment is saved only after the notice dialog returns
                    ' OK. Any other result disposes the dialog and exits without saving.
                    Dim noticeAppointmentListItems As New WIC.Calendar.AppointmentListItems
                    With frmGenerateAppointmentNotice
                        .AppointmentNoticeReportType = AppointmentNoticeReportTypeEnum.anrNotice
                        If (OriginalAppointment Is Nothing) Then
                            .Mode = FormModeEnum.fmSchedule
                        Else
                            .Mode = FormModeEnum.fmReschedule
                        End If
                        .ShowDialog()
                    End With
                    If frmGenerateAppointmentNotice.DialogResult = DialogResult.OK Then
                        Dim rescheduledAppointment As AppointmentListItem = Instance.CalendarServicesAgent().SaveAppointment(mCurrentAppointment)
                        noticeAppointmentListItems.Add(rescheduledAppointment)
                        ' Passes the "To" clinic label up to its first " - ", so "Main Street -
                        ' 012" gives "Main Street".
                        frmGenerateAppointmentNotice.AppointmentRescheduleToClinic = Mid(lblToClinicVal.Text, 1, InStr(lblToClinicVal.Text, " - ", CompareMethod.Text) - 1)
                        frmGenerateAppointmentNotice.AppointmentListItems = noticeAppointmentListItems
                        frmGenerateAppointmentNotice.GenerateNoticeReport()
                    Else
                        frmGenerateAppointmentNotice.Dispose()
                        Exit Sub
                    End If
                    ' The notice dialog is disposed on both exits: after the report is generated
                    ' here, or on cancel above.
                    frmGenerateAppointmentNotice.Dispose()
                Else
                    ' save the appointment because user dosen't want to generate appointment notice
                    Dim rescheduledAppointment As AppointmentListItem = Instance.CalendarServicesAgent().SaveAppointment(mCurrentAppointment)
                    ' record task.AppointmentsGroupClasses : Appointments made by Pop-ups
                    Instance.SystemServicesAgent().RecordStaffTask(CStr(StaffTask.AppointmentsGroupClasses), 1)
                    mCurrentAppointment.AppointmentId = rescheduledAppointment.AppointmentId
                    rescheduledAppointment = Nothing
                End If

                'Generate Termination Notice

                If chkGenOfficialNotice.Checked And radNow.Checked Then
                    Dim terminationMessage As String
                    Dim messageTitle As String
                    Dim currentParticipant As WIC.Participant.Participant
                    ' The participant is reloaded by StateWicId to read the current certification
                    ' and household language.
                    currentParticipant = Instance.ParticipantServicesAgent().GetParticipant(mCurrentAppointment.StateWicId)

                    terminationMessage = "The official notice cannot be generated at this time because the participant is not nearing the end of their current certification or becoming categorically ineligible."
                    messageTitle = "Official Notification"

                    ' A missing certification and an invalid one both give the same explanatory
                    ' message, and no notice is produced.
                    If Not (currentParticipant.Certification Is Nothing) Then
                        If currentParticipant.Certification.IsValid = True Then
                            Dim frmGTN As New frmGenerateTerminationNotice
                            With frmGTN
                                .CertificationId = currentParticipant.Certification.CertificationId
                                .PendingCertificationID = currentParticipant.Member.PendingCertificationId
                                ' Converts the household's language code to its dictionary
                                ' description for the notice.
                                .PreferredLanguage = GetListItemDescription(DictionaryCategoryEnum.Language, currentParticipant.Household.LanguagePreferenceCode, False)
                                .ApplicationAreaCode = "15"
                                frmGTN.ShowDialog(Me)
                                frmGTN.Dispose()
                            End With
                        Else
                            MsgBox(terminationMessage, MsgBoxStyle.Exclamation, messageTitle)
                        End If
                    Else
                        MsgBox(terminationMessage, MsgBoxStyle.Exclamation, messageTitle)
                    End If
                End If

                ' Setting DialogResult hides the modal form and tells the caller that the save
                ' went through. It runs even when the termination notice was refused, because the
                ' save has already happened.
                Me.DialogResult = DialogResult.OK

            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Closing a modal dialog this way leaves its DialogResult as Cancel, so the caller sees
        ''' that nothing was saved.
        ''' </summary>
        Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
            Me.Close()
        End Sub


        ''' <summary>
        ''' The timing radios stay enabled while the official-notice box is checked, because that
        ''' notice also depends on radNow.
        ''' </summary>
        Private Sub chkGenApptNotice_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkGenApptNotice.CheckedChanged
            If chkGenApptNotice.Checked = True Then
                radNow.Enabled = True
                radLater.Enabled = True
            Else
                If chkGenOfficialNotice.Checked = False Then
                    radNow.Enabled = False
                    radLater.Enabled = False
                End If
            End If
        End Sub
        ''' <summary>
        ''' Returns the calendar column for the new slot on the given resource. It loads the
        ''' clinic's items for the appointment day, keeps those for the resource, and finds the
        ''' highest column in use, N. It then marks which columns 1 to N already hold an item
        ''' overlapping the slot, and returns the first column with no overlap. It returns N+1 when
        ''' all N columns overlap, or 1 when the resource has nothing booked.
        ''' </summary>
        Public Function GetResourceColumn(ByVal resourceId As Integer, ByVal currentScheduleListItem As ScheduleListItem) As Integer
            Dim ResourceColumnNumber As Integer = 0
            Dim ResourceColumn As Integer = 0
            Dim Filter As New Filters
            Dim ioffset As Integer
            Dim i As Integer
            ' Indexes 0 to 5 exist; index 0 is never used, so columns 1 to 5 are tracked.
            Dim FoundOverlap(5) As Boolean
            Dim dtApptDate As Date

            Try
                ' The filter keeps only items whose AppointmentResourceId equals the requested
                ' resource.
                Filter.Add(New Filter("AppointmentResourceId", OperatorType.Is, resourceId), ComparerType.And)

                dtApptDate = mCurrentAppointment.ApptDate

                Dim dtStartDate As New Date(dtApptDate.Year, dtApptDate.Month, dtApptDate.Day, 0, 0, 0)
                ' The fetch window runs from 22:00 on the previous day to 23:59:59 on the
                ' appointment day.
                dtStartDate = dtStartDate.AddHours(-2)
                Dim dtEndDate As New Date(dtApptDate.Year, dtApptDate.Month, dtApptDate.Day, 23, 59, 59)
                mConfirmAppointmentInfo.ScheduleListItems = Instance.CalendarServicesAgent().GetScheduleListItems(mCurrentAppointment.AgencyId, mCurrentAppointment.ClinicId, dtStartDate, dtEndDate)

                ' The filtered search result is cast back to ScheduleListItems and kept in the
                ' shared field.
                mConfirmOriginalScheduleListItems = CType(mConfirmAppointmentInfo.ScheduleListItems.Search(Filter), ScheduleListItems)
                Dim schedule As ScheduleListItem
                For Each schedule In mConfirmOriginalScheduleListItems

                    '   Call GetScheduleListItems to find out the number of resource columns
                    '   being used currently in the calendar

                    If schedule.AppointmentResourceId = resourceId Then
                        ' Keeps the largest column number the resource uses; with items in columns
                        ' 1, 3 and 2 this gives N = 3.
                        If ResourceColumnNumber < schedule.ResourceColumn Then
                            ResourceColumnNumber = schedule.ResourceColumn
                        End If
                    End If
                Next

                ' Both flags are reset on every call, so values from an earlier slot never carry
                ' over.
                mOverBook = False
                '   Code is added so that we do not get overlapping error
                IsScheduled = False
                If ResourceColumnNumber > 0 Then
                    For ioffset = 1 To ResourceColumnNumber
                        For Each schedule In mConfirmOriginalScheduleListItems
                            If schedule.AppointmentResourceId = resourceId Then
                                ' Columns are scanned in order, and each item is tested only when
                                ' visiting its own column.
                                If ioffset = schedule.ResourceColumn Then
                                    ' Now we have the schedule list items for the particular resource in AppointmentItems.
                                    ' Go thru each of the items and find out if end time of one overlaps the start time
                                    ' of the by comparing other, i.e. non-overlapped appointments are in same column starting
                                    ' at top and working down, else they would not be in the same column

                                    If (currentScheduleListItem.StartTime >= schedule.StartTime And _
                                      currentScheduleListItem.StartTime < schedule.EndTime) Then
                                    ElseIf (currentScheduleListItem.EndTime > schedule.StartTime And _
                                             currentScheduleListItem.EndTime <= schedule.EndTime) Then
                                    ElseIf (currentScheduleListItem.StartTime < schedule.StartTime And _
                                             currentScheduleListItem.EndTime > schedule.EndTime) Then
                                    Else
                                        ' An item that does not overlap the slot skips the marking
                                        ' step and moves on to the next item.
                                        GoTo NextDBRecord
                                    End If

                                    ' A slot from 10:00 to 10:30 overlaps an item from 10:15 to
                                    ' 10:45 through the end-time test. An item from 10:30 to 11:00
                                    ' only touches the slot and is not marked.
                                    FoundOverlap(ioffset) = True
                                End If
                            End If
' Target for items without overlap: they go straight to the next item in the same column.
NextDBRecord:
                        Next
                    Next
                    ' Example: columns 1 and 2 are in use and only column 1 overlaps, so i = 1
                    ' sets IsScheduled and i = 2 returns 2. If both overlap, i = 2 equals N and
                    ' the result is 3.
                    For i = 1 To ResourceColumnNumber
                        If FoundOverlap(i) Then
                            If i = ResourceColumnNumber Then
                                IsScheduled = True
                                ResourceColumn = ResourceColumnNumber + 1
                            Else
                                IsScheduled = True
                                ResourceColumn = ResourceColumnNumber
                            End If
                        Else
                            Return i
                        End If
                    Next
                    ' Reached only when every column from 1 to N overlapped; the value is then N+1
                    ' from the last iteration.
                    Return ResourceColumn
                Else
                    ' No items for this resource on that day, so the slot goes in column 1 and
                    ' IsScheduled stays False.
                    Return ResourceColumnNumber + 1
                End If
            Catch ex As Exception
                ' Indexing FoundOverlap past 5 raises an IndexOutOfRangeException, so a sixth or
                ' later column is treated as overbooking: mOverBook is set and the column found
                ' so far is returned. Any other exception is passed back to the caller.
                If TypeOf ex Is IndexOutOfRangeException Then
                    mOverBook = True
                    IsScheduled = False
                    Return ResourceColumn
                End If
                Throw
            End Try
        End Function

    End Class
End Namespace
