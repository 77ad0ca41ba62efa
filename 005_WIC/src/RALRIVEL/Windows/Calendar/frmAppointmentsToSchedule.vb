' A chooser dialog that sends a household member either to individual appointment scheduling or to
' group class scheduling, in plain schedule mode or in reschedule mode. Before showing it, callers
' set the household id, the state WIC id and Mode. For rescheduling they also set
' RescheduleAppointmentType and the matching original appointment or class schedule item. Each
' button opens the matching child form modally, and when a reschedule switches between an
' appointment and a group class, the original record is deleted through the calendar service agent
' if the child form reports a member was scheduled. On success the form disposes itself, and the
' caller then reads the outcome flags.
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Participant
Imports WIC.Calendar
Imports WIC.Common

Namespace WIC.Windows.Calendar
Public Class frmAppointmentsToSchedule
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    '--------------------------------------------------------------------------------'
    ' Private Members
    Private mDestinationForm As DRALENIA.BPDS.Windows.Forms.Form
    Private mHouseHoldId As String
    Private mStateWicId As String
    ''' <summary>
    ''' Set to fmSchedule by the constructor, and any value other than fmReschedule takes the plain
    ''' scheduling branches. Load reads it, so it must be set before the form is shown.
    ''' </summary>
    Private mMode As FormModeEnum
    ''' <summary>
    ''' Read only in reschedule mode. The field starts at zero, which matches neither enum member,
    ''' so rescheduling without setting it ends in the "Unknown Appointment Type" exception.
    ''' </summary>
    Private mRescheduleAppointmentType As RescheduleTypeEnum
    ''' <summary>
    ''' Needed when rescheduling a group class: its EnrollmentId picks the enrollment to delete if
    ''' an individual appointment replaces the class.
    ''' </summary>
    Private mOriginalScheduleListItem As ClassScheduleListItem
    Private mOriginalAppointmentInfo As AppointmentInfo
    ''' <summary>
    ''' Needed when rescheduling an individual appointment: its AppointmentId picks the appointment
    ''' to delete if a group class replaces it.
    ''' </summary>
    Private mOriginalAppointment As Appointment
    ''' <summary>
    ''' Becomes true only when a child form reports that a member was scheduled, and nothing here
    ''' resets it.
    ''' </summary>
    Private mGivenMemberHadAppoinmentScheduled As Boolean
    ''' <summary>
    ''' Set only in the plain-mode appointment branch, before the child form opens, so it is true
    ''' even if that form is closed without scheduling anything.
    ''' </summary>
    Private mModelessOpened As Boolean
    '--------------------------------------------------------------------------------'
    ' Private Constants
    Const FormTitle As String = "Appointments"
    Const FormTitleInRescheduleMode As String = "Reschedule Appointments"
    '--------------------------------------------------------------------------------'
    ' Enums
    Public Enum RescheduleTypeEnum
        ''' <summary>
        ''' Numbering starts at 1, so an unset field (zero) matches neither member.
        ''' </summary>
        Appointment = 1
        GroupClass
    End Enum

    '--------------------------------------------------------------------------------'
    ' Constructors, Destructors
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        mMode = FormModeEnum.fmSchedule
    End Sub

    '--------------------------------------------------------------------------------'
    ' Properties

    Public Property HouseHoldId() As String
        Get
            Return mHouseHoldId
        End Get
        Set(ByVal Value As String)
            mHouseHoldId = Value
        End Set
    End Property
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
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
    Public Property RescheduleAppointmentType() As frmAppointmentsToSchedule.RescheduleTypeEnum
        Get
            Return mRescheduleAppointmentType
        End Get
        Set(ByVal Value As frmAppointmentsToSchedule.RescheduleTypeEnum)
            mRescheduleAppointmentType = Value
        End Set
    End Property
    Public Property OriginalClassScheduleListItem() As ClassScheduleListItem
        Get
            Return mOriginalScheduleListItem
        End Get
        Set(ByVal Value As ClassScheduleListItem)
            mOriginalScheduleListItem = Value
        End Set
    End Property
    Public Property OriginalAppointmentInfo() As AppointmentInfo
        Get
            Return mOriginalAppointmentInfo
        End Get
        Set(ByVal Value As AppointmentInfo)
            mOriginalAppointmentInfo = Value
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
    ''' <summary>
    ''' Read by the caller after this form closes. It stays false if the member was never scheduled
    ''' or the chosen form was cancelled.
    ''' </summary>
    Public ReadOnly Property GivenMemberHadAppoinmentScheduled() As Boolean
        Get
            Return mGivenMemberHadAppoinmentScheduled
        End Get
    End Property
    Public ReadOnly Property ModelessOpened() As Boolean
        Get
            Return mModelessOpened
        End Get
    End Property

    '--------------------------------------------------------------------------------'
    ' Public Methods
    '--------------------------------------------------------------------------------'
    ' Protected Methods
    Protected Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' The schedule handlers call this handler directly to finish, so disposing here also ends
        ' this dialog after a successful choice.
        Try
            'close the form
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Picks one of three ways to open the appointment scheduling form, chosen by Mode and
    ''' RescheduleAppointmentType.
    ''' </summary>
    Protected Sub btnScheduleAppointment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScheduleAppointment.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim frmAppointment As frmAppointmentScheduling
            Dim frmAppointment1 As frmAppointmentScheduling
            Dim frmAppointment2 As frmAppointmentScheduling
            If mMode = FormModeEnum.fmReschedule Then
                If mRescheduleAppointmentType = RescheduleTypeEnum.Appointment Then
                    frmAppointment = New frmAppointmentScheduling
                    With frmAppointment
                        ' Only this branch passes the original appointment and its info. The
                        ' group-class branch gives the child form no original record.
                        .OriginalAppointment = mOriginalAppointment
                        .HouseholdId = mHouseHoldId
                        .StateWicId = mStateWicId
                        .AppointmentInfo = mOriginalAppointmentInfo
                        .ShowDialog()
                    End With
                    If frmAppointment.GivenMemberHadAppoinmentScheduled Then
                        mGivenMemberHadAppoinmentScheduled = True
                    End If
                ElseIf mRescheduleAppointmentType = RescheduleTypeEnum.GroupClass Then
                    frmAppointment1 = New frmAppointmentScheduling
                    With frmAppointment1
                        .HouseholdId = mHouseHoldId
                        .StateWicId = mStateWicId
                        .ShowDialog()
                    End With
                    ' The delete runs only after the child form closes and reports a scheduled
                    ' member, so cancelling leaves the original class enrollment in place.
                    If frmAppointment1.GivenMemberHadAppoinmentScheduled Then
                        'Since a member was scheduled as an individual appointment instead of
                        'a group class appointment, we want to delete the group class appointment.
                        ServiceAgents.Instance.CalendarServicesAgent.DeleteAppointment(ScheduleTypeEnum.GroupClass, mOriginalScheduleListItem.EnrollmentId)
                        mGivenMemberHadAppoinmentScheduled = True
                    End If
                Else
                    ' Reached when reschedule mode is used without a valid reschedule type. The
                    ' exception goes to the handler below, and the form stays open.
                    Throw New Exception("Unknown Appointment Type")
                End If
            Else
                'Display the appointment scheduling form as a modeless 
                'dialog and not an integrated MDI form.
                mModelessOpened = True
                frmAppointment2 = New frmAppointmentScheduling
                With frmAppointment2
                    .HouseholdId = mHouseHoldId
                    .StateWicId = mStateWicId

                    'If the owner is not explicitly set, the form will 
                    'assume the owner is the clinic module main form, 
                    'which, if the modeless form loses focus, will hide 
                    'the modeless form too (behind the clinic module form).
                    .Owner = Parent
                    .MinimizeBox = True
                    ' ShowDialog blocks this handler until the child form closes, so the close
                    ' call below runs only afterward.
                    .ShowDialog()
                End With
            End If

            'close the form
            btnClose_Click(sender, e)
        Catch ex As Exception
            ' Any failure, including a failed delete, lands here and skips the close call, so this
            ' form stays open for another try.
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the appointment handler for group classes: three branches chosen by Mode and
    ''' RescheduleAppointmentType.
    ''' </summary>
    Protected Sub btnScheduleGroupClass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScheduleGroupClass.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim scheduleItems As ClassScheduleListItems
            Dim frmClass As frmScheduleGroupClass
            Dim frmClass1 As frmScheduleGroupClass
            Dim frmClass2 As frmScheduleGroupClass
            If mMode = FormModeEnum.fmReschedule Then
                ' A group class reschedule passes reschedule mode and the original class item so
                ' the child form knows which enrollment it replaces.
                If mRescheduleAppointmentType = RescheduleTypeEnum.GroupClass Then
                    scheduleItems = New ClassScheduleListItems
                    frmClass = New frmScheduleGroupClass
                    With frmClass
                        .Mode = FormModeEnum.fmReschedule
                        .HouseholdId = mHouseHoldId
                        ' The child form gets a new Participant that carries only the state WIC
                        ' id, which identifies the member.
                        .Participant = New Participant.Participant
                        .Participant.StateWicId = mStateWicId
                        .OriginalClassScheduleListItem = mOriginalScheduleListItem
                        ' The member picker is disabled because the member is fixed by the state
                        ' WIC id passed in.
                        .cboMember.Enabled = False
                        .ShowDialog()
                    End With
                    '286376: Class schedule changes via res web should show in Adjustment Report
                    If frmClass.GivenMemberHadAppoinmentScheduled Then
                        mGivenMemberHadAppoinmentScheduled = True
                    End If
                ElseIf mRescheduleAppointmentType = RescheduleTypeEnum.Appointment Then
                    frmClass1 = New frmScheduleGroupClass
                    With frmClass1
                        .HouseholdId = mHouseHoldId
                        .Participant = New Participant.Participant
                        .Participant.StateWicId = mStateWicId
                        .cboMember.Enabled = False
                        .ShowDialog()
                    End With
                    ' Same pattern as the appointment handler: the original individual appointment
                    ' is deleted only after a member was actually placed in a class.
                    If frmClass1.GivenMemberHadAppoinmentScheduled Then
                        'Since a member was scheduled in a group class instead of
                        'an individual appointment, we want to delete the individual appointment.
                        ServiceAgents.Instance.CalendarServicesAgent.DeleteAppointment(ScheduleTypeEnum.AppointmentSchedule, mOriginalAppointment.AppointmentId)
                        mGivenMemberHadAppoinmentScheduled = True
                    End If
                Else
                    ' Same outcome as in the appointment handler when the reschedule type was
                    ' never set.
                    Throw New Exception("Unknown Appointment Type")
                End If
            Else
                'Notes: before enhanement #292 the else conditon was regular mode
                'the else condition was changed to else reschdule mode, because 
                'the application was getting reschedule and regular mode in 
                'the else condition. So added one more else condition to handle 
                'the regular mode
                frmClass2 = New frmScheduleGroupClass
                ' Plain mode leaves the member picker enabled and passes no original record.
                With frmClass2
                    .HouseholdId = mHouseHoldId
                    .Participant = New Participant.Participant
                    .Participant.StateWicId = mStateWicId
                    .ShowDialog()
                End With
            End If

            'close the form
            btnClose_Click(sender, e)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Sets the help file, icon and title, using Mode as it stood when the form was loaded.
    ''' </summary>
    Private Sub frmAppointmentsToSchedule_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The help file is looked up one folder above the application's base directory.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\Clinic.chm"
        Cursor = Cursors.WaitCursor
        Dim rm As New ResourceManager
        Try
            Icon = rm.GetIcon(4039D)

            ' Only reschedule mode gets its own title and help keyword. Plain mode keeps the
            ' default help entry.
            If mMode = FormModeEnum.fmReschedule Then
                Me.Text = Me.FormTitleInRescheduleMode
                HelpProvider1.SetHelpKeyword(Me, "clinic/select_appointment_to_reschedule.htm")
            Else
                Me.Text = FormTitle
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Dropping the reference in Finally clears it whether or not the icon lookup failed.
            rm = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
End Namespace
