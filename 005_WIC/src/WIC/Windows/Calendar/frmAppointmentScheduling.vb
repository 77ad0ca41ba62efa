' Declares the state of an appointment scheduling form for a household: the designer controls, the
' working appointment data, and the clinic, agency and staff login name read from the current
' staff member when an instance is created. The constructor runs InitializeComponent, and Dispose
' releases the components container before the base form cleans up.
#Region "Imports"
Imports WIC.Windows.Calendar.frmAbsenceReason
Imports WIC.Windows.Scheduling.clsEnums
Imports WIC.Calendar
Imports WIC.Calendar.Appointment
Imports WIC.Calendar.Utility
Imports WIC.LocalCache.Interfaces
#End Region

Namespace WIC.Windows.Calendar
    Partial Public Class frmAppointmentScheduling
        Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Variables"

        ''' <summary>
        ''' Container for designer-created components; Dispose releases it only when it is not
        ''' Nothing.
        ''' </summary>
        Private components As System.ComponentModel.IContainer
        ''' <summary>
        ''' Friend WithEvents lets Handles clauses attach to these controls, and assigning a new
        ''' control to one of these fields moves its handlers to the new control.
        ''' </summary>
        Friend WithEvents lblDate As System.Windows.Forms.Label
        Friend WithEvents lblClinic As System.Windows.Forms.Label
        Friend WithEvents lblMember As System.Windows.Forms.Label
        Friend WithEvents lblApptType As System.Windows.Forms.Label
        Friend WithEvents lblDuration As System.Windows.Forms.Label
        Friend WithEvents lblWicStatus As System.Windows.Forms.Label
        Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
        Friend WithEvents cboMember As System.Windows.Forms.ComboBox
        Friend WithEvents cboApptType As System.Windows.Forms.ComboBox
        Friend WithEvents cboDuration As System.Windows.Forms.ComboBox
        Friend WithEvents cboWicStatus As System.Windows.Forms.Label
        Friend WithEvents mnuSchedule As System.Windows.Forms.MenuItem
        Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
        Friend WithEvents lblViewBy As System.Windows.Forms.Label
        Friend WithEvents btnDeleteAppt As System.Windows.Forms.Button
        Friend WithEvents btnOK As System.Windows.Forms.Button
        Friend WithEvents btnClose As System.Windows.Forms.Button
        Friend WithEvents btnNotes As System.Windows.Forms.Button
        Friend WithEvents cboViewBy As System.Windows.Forms.ComboBox
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents Label2 As System.Windows.Forms.Label
        Friend WithEvents Label3 As System.Windows.Forms.Label
        Friend WithEvents Label4 As System.Windows.Forms.Label
        Friend WithEvents Label5 As System.Windows.Forms.Label
        Friend WithEvents Label6 As System.Windows.Forms.Label
        Friend WithEvents Label7 As System.Windows.Forms.Label
        Friend WithEvents miChangeApptType As System.Windows.Forms.MenuItem
        Friend WithEvents miChangeClinic As System.Windows.Forms.MenuItem
        Friend WithEvents miChangeDate As System.Windows.Forms.MenuItem
        Friend WithEvents miChangeDuration As System.Windows.Forms.MenuItem
        Friend WithEvents miChangeMember As System.Windows.Forms.MenuItem
        Friend WithEvents miRefresh As System.Windows.Forms.MenuItem
        Friend WithEvents miScheduleAppt As System.Windows.Forms.MenuItem
        Friend WithEvents miDeleteAppt As System.Windows.Forms.MenuItem

        ''' <summary>
        ''' These fields start as Nothing; only the ones with an initializer hold an object before
        ''' the constructor body runs.
        ''' </summary>
        Private mBusinessHours As BusinessHours
        Private mAppointmentInfo As AppointmentInfo
        Private mOriginalAppointment As Appointment
        Private mCurrentAppointment As Appointment
        ''' <summary>
        ''' VB runs instance field initializers before the constructor body, so a current staff
        ''' member with a Location must already exist when the form is constructed. Otherwise this
        ''' dereference throws NullReferenceException before InitializeComponent runs.
        ''' </summary>
        Private mCurrentClinicId As String = WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
        Private mCurrentAgencyId As String = WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
        ''' <summary>
        ''' The staff member is cast to IPrincipal so the login name comes from its Identity. The
        ''' cast throws at construction if the object does not implement that interface.
        ''' </summary>
        Private mCurrentStaff As String = CType(WIC.[Shared].Security.ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name
        Private mHouseholdId As String
        Private mMode As String
        Private mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
        Private mCurrentWicStatus As String
        ''' <summary>
        ''' ArrayList is untyped, so items read from it come back as Object and need a cast.
        ''' </summary>
        Private mTimeSlices As ArrayList = New ArrayList
        Private mResourceName As String
        ''' <summary>
        ''' Each form instance gets its own empty table; nothing is shared between open forms.
        ''' </summary>
        Private mColumnStartPositionForEachResource As New Hashtable
        Private mBuildDataTable As New DataTable
        Private mResourceCount As Integer
        Private mOriginalScheduleListItems As ScheduleListItems
        ''' <summary>
        ''' Created empty, with no columns, so it has to be given a schema before rows are added.
        ''' </summary>
        Private mResourceMember As DataTable = New DataTable
        Private mResourceNames As AppointmentResources = New AppointmentResources
        Private mStateWicId As String
        Private mDefaultDurations As DefaultDurations
        Private mScheduledApptStartTime As String
        Private mScheduledApptEndTime As String
        Private mIsScheduled As Boolean
        Private mOverBooked As Boolean
        ''' <summary>
        ''' A new LocalReferenceData is created for each form instance.
        ''' </summary>
        Private mLocalReferenceData As LocalCache.LocalReferenceData = New LocalCache.LocalReferenceData
        Private mIsMonthYearLoaded As Boolean = False
        Private mMonthYearValue As String
        Private mSelectedCalendarDate As DateTime
        Private mInvokedBy As String
        Private mLoadGrid As Boolean = True
        Private mFirstClassDay As DateTime
        Private mGivenMemberHadAppoinmentScheduled As Boolean
        Private mMember As New WIC.Participant.Member
        ''' <summary>
        ''' No initializer, so these stay Nothing until something assigns them; reading them earlier
        ''' throws NullReferenceException.
        ''' </summary>
        Private mDatesBooked As Hashtable
        Private mDatesBookedDS As DataSet
#End Region

#Region "Constants"
        ''' <summary>
        ''' Const strings are fixed when compiled and are copied into each place that uses them.
        ''' </summary>
        Private Const FormTitle As String = "Reschedule Appointments for Household"
        Private Const CaptionText As String = "Schedule Appointments:"
        Private Const SchedulingMode As String = "Schedule"
        Private Const ReschedulingMode As String = "Reschedule"
        Private Const InitialWindowTitle As String = "Schedule Appointment for Household"
        Private Const DeleteAppointmentMessage As String = "delete an appointment."
        Private Const InitialCert As String = "INITIAL CERTIFICATION"

#End Region

        ''' <summary>
        ''' InitializeComponent must run before any control field is used, because until then every
        ''' WithEvents field is Nothing.
        ''' </summary>
        Public Sub New()
            InitializeComponent()
        End Sub

        ''' <summary>
        ''' disposing is True for an explicit Dispose call and False when called from the finalizer.
        ''' Managed components are released only in the first case, because in the second they may
        ''' already have been finalized.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' AndAlso skips the call when no components container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            ' The base call is outside the If so the base form always releases its own resources,
            ' whichever path led here.
            MyBase.Dispose(disposing)
        End Sub

#Region "Public Properties"
#End Region

#Region "FormLoad"
#End Region

#Region "Events"
#End Region

#Region "Buttons"
#End Region

    End Class
End Namespace
