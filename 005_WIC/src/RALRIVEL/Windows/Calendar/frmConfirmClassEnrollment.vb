' A modal dialog that confirms enrolling a participant in a group class, or moving an existing
' enrollment to a different class, and then saves that choice through the calendar service agent.
' The caller sets Mode, the clinic names, StateWicId, HouseholdId and the class items before
' showing the form, because Load reads them at once. Load fills the labels, resizes the form to
' hide or show the original-class panels, and preselects printing now or later from the user's
' printer settings. OK calls the reschedule or save service, optionally opens the appointment
' notice form, and returns DialogResult OK.
Imports WIC.Common
Imports WIC.Shared
Imports WIC.Shared.Settings
Imports WIC.Shared.Security
Imports WIC.ServiceAgents
Imports WIC.Calendar
Imports WIC.Windows.Common
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Windows.Calendar
    Public Class frmConfirmClassEnrollment

        Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Class Variables"

        Private Const ScheduleTitle As String = "Confirm Class Enrollment"
        Private Const ReScheduleTitle As String = "Confirm Class Rescheduling"
        ''' <summary>
        ''' DisplayClassScheduleDetails replaces {MemberName} with the participant label text, so
        ''' the message carries whatever that label shows.
        ''' </summary>
        Private Const ScheduleConfirmMsg As String = "Do you wish to enroll {MemberName} in the following class?"
        Private Const ReScheduleConfirmMsg As String = "Do you wish to reschedule the following enrollment?"
        ''' <summary>
        ''' A printer setting with this name counts as no printer, so IsPrinterSet skips it.
        ''' </summary>
        Private Const NoPrinterValue As String = "[None]"

        ''' <summary>
        ''' Decides both the layout in DisplayClassScheduleDetails and the help topic in Load, so it
        ''' must be set before the form is shown.
        ''' </summary>
        Private mMode As FormModeEnum
        Private mOrigClinicName As String
        Private mNewClinicName As String
        Private mUtils As WIC.Common.Utilities
        Private mStateWicId As String
        Private mHouseholdId As String
        ''' <summary>
        ''' Read only in reschedule mode; DisplayClassScheduleDetails may overwrite this item's
        ''' ClassTime with the converted time text.
        ''' </summary>
        Private mOrigClassScheduleListItem As ClassScheduleListItem
        ''' <summary>
        ''' Read in every mode, so it must be set before Load; btnOK_Click may replace it with the
        ''' row fetched back from the service.
        ''' </summary>
        Private mNewClassScheduleListItem As ClassScheduleListItem
        ''' <summary>
        ''' Form height captured in Load before any resizing; comparing against it keeps the panel
        ''' shrink or grow from being applied twice.
        ''' </summary>
        Private InitialHeight As Integer
#End Region

#Region "Constructor"
        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()
        End Sub
#End Region

#Region "Public Properties"
        ''' <summary>
        ''' Shown as-is in the original clinic label; it is only displayed in reschedule mode.
        ''' </summary>
        Public Property OrigClinicName() As String
            Get
                Return mOrigClinicName
            End Get
            Set(ByVal Value As String)
                mOrigClinicName = Value
            End Set
        End Property

        ''' <summary>
        ''' Shown in the new clinic label and copied into the appointment notice as its clinic name.
        ''' </summary>
        Public Property NewClinicName() As String
            Get
                Return mNewClinicName
            End Get
            Set(ByVal Value As String)
                mNewClinicName = Value
            End Set
        End Property

        Public Property Mode() As FormModeEnum
            Get
                Return mMode
            End Get
            Set(ByVal Value As FormModeEnum)
                mMode = Value
            End Set
        End Property

        ''' <summary>
        ''' Passed to the save and reschedule calls and used as a search filter when the enrollment
        ''' is fetched back for a notice.
        ''' </summary>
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

        Public Property OrigClassScheduleListItem() As ClassScheduleListItem
            Get
                Return mOrigClassScheduleListItem
            End Get
            Set(ByVal Value As ClassScheduleListItem)
                mOrigClassScheduleListItem = Value
            End Set
        End Property

        Public Property NewClassScheduleListItem() As ClassScheduleListItem
            Get
                Return mNewClassScheduleListItem
            End Get
            Set(ByVal Value As ClassScheduleListItem)
                mNewClassScheduleListItem = Value
            End Set
        End Property

#End Region

#Region "Private Methods"
        ''' <summary>
        ''' Fills the new-class labels in every mode, then sets the title, message and panel layout
        ''' for the current mode.
        ''' </summary>
        Private Sub DisplayClassScheduleDetails()
            Dim ClassEndTime As Date
            Try
                ' The participant label is set only when MemberName contains a hyphen, using the
                ' text after the first one, e.g. "12-ABC" shows "ABC"; otherwise the label keeps
                ' its previous text.
                If mNewClassScheduleListItem.MemberName.IndexOf("-") <> -1 Then
                    lblParticipantVal.Text = mNewClassScheduleListItem.MemberName.Substring(mNewClassScheduleListItem.MemberName.IndexOf("-") + 1)
                End If
                ' This is the to or new details.
                lblClinicVal.Text = mNewClinicName
                lblTopicVal.Text = mNewClassScheduleListItem.ClassTopic
                lblApptDateVal.Text = Format(mNewClassScheduleListItem.ClassDate, "MM/dd/yyyy")
                ' End time is the start time parsed as a Date plus Duration minutes, e.g. "9:30
                ' AM" with 45 gives "9:30 AM - 10:15 AM"; ClassTime must parse as a time or this
                ' throws.
                ClassEndTime = CType(mNewClassScheduleListItem.ClassTime, Date).AddMinutes(mNewClassScheduleListItem.Duration)
                lblApptTimeVal.Text = mNewClassScheduleListItem.ClassTime & " - " & ClassEndTime.ToShortTimeString
                lblResourceVal.Text = mNewClassScheduleListItem.ResourceName
                lblLanguageVal.Text = mNewClassScheduleListItem.Language

                Select Case mMode
                    Case FormModeEnum.fmSchedule
                        Me.Text = ScheduleTitle
                        lblConfirmMsg.Text = ScheduleConfirmMsg.Replace("{MemberName}", lblParticipantVal.Text)
                        pnlFrom.Visible = False
                        pnlFromDetails.Visible = False
                        pnlTo.Visible = False
                        ' Shrinks only while the height still equals the value captured at load,
                        ' so a second call in schedule mode does not shrink the form again.
                        If InitialHeight = Me.Height Then
                            Me.Height = Me.Height - (pnlFrom.Height + pnlFromDetails.Height + pnlTo.Height)
                        End If

                    Case FormModeEnum.fmReschedule
                        Me.Text = ReScheduleTitle
                        lblConfirmMsg.Text = ReScheduleConfirmMsg
                        ' This is the from or original details.
                        lblFromClinicVal.Text = mOrigClinicName
                        lblFromTopicVal.Text = mOrigClassScheduleListItem.ClassTopic
                        lblFromApptDateVal.Text = Format(mOrigClassScheduleListItem.ClassDate, "MM/dd/yyyy")

                        ' An original time with no colon is treated as the stored compact form and
                        ' converted before the duration is added, so the end-time arithmetic and
                        ' the label both use the converted text.
                        If mOrigClassScheduleListItem.ClassTime.IndexOf(":") = -1 Then
                            ClassEndTime = CType(WIC.Common.Utilities.ConvertStringToTime(mOrigClassScheduleListItem.ClassTime), Date).AddMinutes(mOrigClassScheduleListItem.Duration)
                            'This is to convert the 24-hour time to AM/PM time for consistency.
                            mOrigClassScheduleListItem.ClassTime = WIC.Common.Utilities.ConvertStringToTime(mOrigClassScheduleListItem.ClassTime)

                        Else
                            ClassEndTime = CType(mOrigClassScheduleListItem.ClassTime, Date).AddMinutes(mOrigClassScheduleListItem.Duration)
                        End If

                        lblFromApptTimeVal.Text = mOrigClassScheduleListItem.ClassTime & " - " & ClassEndTime.ToShortTimeString
                        lblFromResourceVal.Text = mOrigClassScheduleListItem.ResourceName
                        lblFromLanguageVal.Text = mOrigClassScheduleListItem.Language

                        pnlFrom.Visible = True
                        pnlFromDetails.Visible = True
                        pnlTo.Visible = True
                        ' The designer layout already includes the three panels, so the height is
                        ' restored only when an earlier schedule-mode pass has shrunk it.
                        If InitialHeight <> Me.Height Then
                            Me.Height = Me.Height + (pnlFrom.Height + pnlFromDetails.Height + pnlTo.Height)
                        End If
                End Select
            Catch ex As Exception
                ' Rethrown to Load, which reports it through HandleException.
                Throw ex
            End Try
        End Sub

        ''' <summary>
        ''' Returns True at the first current-user printer setting that is for the class enrollment
        ''' report and names a real printer; an empty settings list gives False.
        ''' </summary>
        Private Function IsPrinterSet() As Boolean
            Dim oAuthMgr As New AuthenticationManager
            Dim CurrSetting As PrinterSetting
            Dim PrinterFound As Boolean
            Dim mSetMgr As New SettingsManager
            Dim mUserSettings As UserSettings
            Dim mPrinterSettings As PrinterSettings

            Try
                PrinterFound = False
                mUserSettings = mSetMgr.GetSettings(oAuthMgr.CurrentUser.UserId)
                mPrinterSettings = mUserSettings.DefaultSettings.PrinterSettings
                For Each CurrSetting In mPrinterSettings
                    If CurrSetting.PrinterType = PrinterType.ptClassEnrollmentReport And _
                        CurrSetting.PrinterName <> NoPrinterValue Then
                        PrinterFound = True
                        Exit For
                    End If
                Next
                Return PrinterFound
            Catch ex As Exception
                Throw ex

            Finally
                mUserSettings = Nothing
                oAuthMgr = Nothing
                mSetMgr = Nothing
                oAuthMgr = Nothing
            End Try
        End Function

#End Region

#Region "Form Procedures"

        ''' <summary>
        ''' Sets the help topic for the two known modes; any other mode leaves no keyword.
        ''' </summary>
        Private Sub frmConfirmClassEnrollment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Me.Cursor = Cursors.WaitCursor

            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
            If mMode = FormModeEnum.fmSchedule Then
                HelpProvider1.SetHelpKeyword(Me, "Clinic/Confirm_Class_Enrollment_SCREEN.htm")
            ElseIf mMode = FormModeEnum.fmReschedule Then
                HelpProvider1.SetHelpKeyword(Me, "Clinic/Confirm_Rescheduled_Class_SCREEN.htm")
            End If

            Dim ResourceMgr As New ResourceManager
            Try
                Me.Icon = ResourceMgr.GetIcon(4117)
                ' Must be captured before DisplayClassScheduleDetails resizes the form, since that
                ' method compares against it.
                InitialHeight = Me.Height
                DisplayClassScheduleDetails()
                ' Both options are cleared and then exactly one is set: print now when a class
                ' enrollment printer is configured, later otherwise.
                radNow.Checked = False
                radLater.Checked = False
                If IsPrinterSet() Then
                    radNow.Checked = True
                Else
                    radLater.Checked = True
                End If

            Catch ex As Exception
                ' A failure in display or settings lookup is reported with the window title, and
                ' the form still opens with whatever was filled so far.
                HandleException(ex, Me.Text)

            Finally
                ' Clean up
                ResourceMgr = Nothing
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Saves the enrollment or reschedule, then optionally prints a notice now; DialogResult
        ''' becomes OK only if every step succeeds.
        ''' </summary>
        Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
            Me.Cursor = Cursors.WaitCursor

            Try
                Dim SendAppointmentNotice As Boolean = False
                Dim ClassSchedule As ClassSchedule
                Dim oAppointmentListItem As AppointmentListItem
                Dim oAppointmentListItems As AppointmentListItems
                Dim oDueListReportForm As frmGenerateAppointmentNotice
                Dim oFilters As Filters
                Dim ClassSchedules As ClassScheduleListItems

                ' The service is asked to send a notice only for a new or changed class item with
                ' the notice box checked and Later chosen; the Now choice prints here instead.
                If mNewClassScheduleListItem.IsNew Or mNewClassScheduleListItem.PropertyValuesHaveChanged Then
                    If chkGenApptNotice.Checked And radLater.Checked Then
                        SendAppointmentNotice = True
                    End If
                End If

                ClassSchedule = New ClassSchedule
                With ClassSchedule
                    .AgencyId = mNewClassScheduleListItem.AgencyId
                    .AppointmentResourceId = mNewClassScheduleListItem.AppointmentResourceId
                    .ClassDate = mNewClassScheduleListItem.ClassDate
                    .ClassTime = WIC.Common.Utilities.ConvertTimeToString(mNewClassScheduleListItem.ClassTime)
                    .ClassTypeId = mNewClassScheduleListItem.ClassTypeId
                    .ClinicId = mNewClassScheduleListItem.ClinicId
                    .Duration = mNewClassScheduleListItem.Duration
                    ' Seat counts are shifted by one for this enrollment, e.g. 5 available and 3
                    ' filled become 4 and 4.
                    .SeatAvailable = mNewClassScheduleListItem.SeatAvailable - 1
                    .SeatFilled = mNewClassScheduleListItem.SeatsFilled + 1
                    .ClassScheduleId = mNewClassScheduleListItem.ClassScheduleId
                End With

                'If PnlFrom is visible than it means its rescheduling else its scheduling
                If pnlFromDetails.Visible Then
                    ' Moves the original enrollment to the new schedule; the new item takes the
                    ' original EnrollmentId so the notice refers to the same enrollment.
                    ServiceAgents.Instance.CalendarServicesAgent.RescheduleGroupClass(mOrigClassScheduleListItem.ClassScheduleId, mNewClassScheduleListItem.ClassScheduleId, mStateWicId, OrigClassScheduleListItem.EnrollmentId, mHouseholdId, SendAppointmentNotice)
                    mNewClassScheduleListItem.EnrollmentId = OrigClassScheduleListItem.EnrollmentId
                Else
                    ServiceAgents.Instance.CalendarServicesAgent.SaveClassEnrollment(ClassSchedule.ClassScheduleId, mStateWicId, mHouseholdId, SendAppointmentNotice, ClassSchedule.ClassTypeId)
                End If

                ' The notice form opens only when the box is checked and Now is chosen; Later
                ' relies on the flag passed to the service above.
                If chkGenApptNotice.Checked Then
                    If radNow.Checked Then
                        oDueListReportForm = New frmGenerateAppointmentNotice
                        oAppointmentListItems = New AppointmentListItems
                        oAppointmentListItem = New AppointmentListItem
                        'Fetching the Current enrollment infor from Db to get the enrollment Id information
                        oFilters = New Filters
                        oFilters.Add(New Filter("StateWicId", OperatorType.EqualTo, mStateWicId), ComparerType.AndAlso)
                        ' The time is converted with ConvertTimeToString, as the ClassTime above
                        ' is, so the filter compares against the stored format.
                        oFilters.Add(New Filter("ClassTime", OperatorType.EqualTo, WIC.Common.Utilities.ConvertTimeToString(mNewClassScheduleListItem.ClassTime)), ComparerType.AndAlso)
                        ' Reloads the household's schedules for that clinic and date, and the
                        ' first row matching the participant and time replaces the in-memory item;
                        ' with no match the original item is used.
                        ClassSchedules = ServiceAgents.Instance.CalendarServicesAgent.GetClassSchedules(mNewClassScheduleListItem.AgencyId, mNewClassScheduleListItem.ClinicId, mHouseholdId, mNewClassScheduleListItem.ClassDate)
                        ClassSchedules = ClassSchedules.Search(oFilters)
                        oFilters = Nothing
                        If ClassSchedules.Count > 0 Then
                            mNewClassScheduleListItem = ClassSchedules(0)
                        End If


                        ' Builds the single appointment entry that the notice form prints.
                        With oAppointmentListItem
                            .MemberName = mNewClassScheduleListItem.MemberName
                            .ClinicId = mNewClassScheduleListItem.ClinicId
                            .AgencyId = mNewClassScheduleListItem.AgencyId
                            .ClinicName = mNewClinicName
                            .AppointmentDate = mNewClassScheduleListItem.ClassDate
                            .AppointmentTime = mNewClassScheduleListItem.ClassTime
                            .TypeDescription = mNewClassScheduleListItem.ClassTopic
                            .StateWicId = mStateWicId
                            .LanguagePreferred = mNewClassScheduleListItem.LanguagePreferred
                            .GroupTopic = mNewClassScheduleListItem.ClassTopic
                        End With
                        With oDueListReportForm
                            oAppointmentListItems.Add(oAppointmentListItem)
                            .AppointmentListItems = oAppointmentListItems
                            ' In reschedule mode the notice form is also given the destination
                            ' clinic.
                            If pnlFromDetails.Visible Then
                                .Mode = FormModeEnum.fmReschedule
                                .AppointmentRescheduleToClinic = mNewClassScheduleListItem.ClinicId
                            Else
                                .Mode = FormModeEnum.fmSchedule
                            End If
                            .AppointmentNoticeReportType = AppointmentNoticeReportTypeEnum.anrNotice

                            .ShowDialog()
                        End With

                        ' Set again after the dialog closes, from the appointment item, which
                        ' holds the same ClinicId copied from the new item.
                        oDueListReportForm.AppointmentRescheduleToClinic = oAppointmentListItem.ClinicId

                        ' The report is generated only when the user confirmed the notice dialog;
                        ' the form is disposed either way.
                        If oDueListReportForm.DialogResult = DialogResult.OK Then
                            oDueListReportForm.GenerateNoticeReport()
                        End If
                        oDueListReportForm.Dispose()
                    End If
                End If
                ' Reached only when no call above threw; on an exception the error is shown and
                ' the dialog stays open.
                Me.DialogResult = DialogResult.OK
            Catch ex As Exception
                HandleException(ex, Me.Text)

            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Closes without calling any service, so the caller sees a result other than OK.
        ''' </summary>
        Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
            Me.Close()
        End Sub

        ''' <summary>
        ''' The Now and Later options are usable only while the notice box is checked, and they keep
        ''' their checked state while disabled.
        ''' </summary>
        Private Sub chkGenApptNotice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGenApptNotice.CheckedChanged
            radNow.Enabled = chkGenApptNotice.Checked
            radLater.Enabled = chkGenApptNotice.Checked
        End Sub

        Private Sub frmConfirmClassEnrollment_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        End Sub

#End Region

    End Class
End Namespace
