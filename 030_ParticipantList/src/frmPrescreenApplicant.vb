' Holds the state of the applicant prescreening form: the staff member's clinic, agency and name
' read once at construction, the household, member and contact objects it works on, boolean flags,
' fixed captions and category names, and the controls it lays out. When the form is built, the
' field initializers run first, then the constructor calls InitializeComponent to create the
' controls. Dispose later frees the component container and then hands off to the base form.
Imports WIC.Windows.Common
Imports WIC.Windows.Common.HaloSafe
Imports WIC.Shared.Global
Imports WIC.Shared.Windows
Imports WIC.WIPS
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.FoodInstruments
Imports WIC.Shared.Messaging
Imports WIC.Shared.Security
Imports WIC.Messages.AppStateListener
Imports WIC.Shared.ConfigurationSettings
Imports WIC.Shared.Localization
Imports WIC.Shared.ExceptionHandling
Imports WIC.Utilities
Imports WIC.Security
Imports WIC.Common

Partial Public Class frmPrescreenApplicant : Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Private mHouseholdId As String
    ''' <summary>
    ''' Each form instance creates its own broken-rules collection, state profile and initial
    ''' contact, so two open prescreening forms never share these objects.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules()
    Private mStateProfile As New WIC.Common.StateProfile()
    Private mAreaCode As String
    Private mDefaultLanguage As String
    Private mResidenceCounty As String
    Private mStateWicId As String

    ' FIELDS: 
    Private mHousehold As WIC.Participant.Household
    Private mMember As WIC.Participant.Member
    ''' <summary>
    ''' These initializers run when the form is instantiated, before the constructor body.
    ''' ApplicationManager.CurrentStaffMember and its Location must already be set, because Nothing
    ''' at either point throws NullReferenceException and the form cannot be created. Strings are
    ''' copied at that moment, so these fields do not follow later location changes.
    ''' </summary>
    Private mCurrentClinicId As String = ApplicationManager.CurrentStaffMember.Location.ClinicId
    Private mCurrentAgencyId As String = ApplicationManager.CurrentStaffMember.Location.AgencyId
    ''' <summary>
    ''' The cast needs the staff member object to implement IPrincipal, or construction fails with
    ''' InvalidCastException. The name is read once, like the clinic and agency ids.
    ''' </summary>
    Private mCurrentStaff As String = CType(ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name
    Private mParticipantListItem As WIC.Participant.ParticipantListItem
    Private mRacialCode As String
    Private mTribalCode As String
    Private mUpdatingZIP As Boolean = False
    Private mUpdatingCounty As Boolean = False
    Private mLoadingForm As Boolean = True
    Private mStateWicIdCollection As Hashtable
    Private mInitialContact As New WIC.Participant.InitialContact()

    Private Const FormTitle As String = "Applicant Prescreening"
    Private Const MinimumDays As Integer = 0
    Private Const MessageBoxCaption As String = "Applicant Prescreening"
    Private Const ParticipantFolder As String = "ParticipantFolder.exe"
    Private Const NoPermissionText As String = "add an income screening contact"
    Private Const ReportParameterCount As Integer = 25
    Private Const Infant As String = "Infant"
    Private Const Child As String = "Child"
    Private Const Breastfeeding As String = "Breastfeeding"
    Private Const Pregnant As String = "Pregnant"
    Private Const NonBreastfeeding As String = "Non-Breastfeeding"
    Private Const EnterKey As String = "13"
    Private Const FemaleGenderName As String = "Female"
    Private Const MaleGenderName As String = "Male"
    Private Const ParticipantList As Int32 = 2

    ''' <summary>
    ''' Because these fields are declared WithEvents, any Handles-bound handler is attached when
    ''' InitializeComponent assigns the control. It moves to the new object if the field is
    ''' reassigned.
    ''' </summary>
    Friend WithEvents lblCertEndDate As System.Windows.Forms.Label
    Friend WithEvents lblHeardaboutWIC As System.Windows.Forms.Label
    Friend WithEvents rdoAddAnotherMember As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOpenParticipantFolder As System.Windows.Forms.RadioButton
    Friend WithEvents chkScheduleAppt As System.Windows.Forms.CheckBox
    Friend WithEvents lblAppDateTime As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblAppDatTimeValue As System.Windows.Forms.Label
    Friend WithEvents grpCertInfo As WIC.Windows.Common.GroupBox
    Friend WithEvents grpOnCompletion As WIC.Windows.Common.GroupBox
    Friend WithEvents cboResidenceCity As System.Windows.Forms.ComboBox
    Friend WithEvents cboResidenceCounty As System.Windows.Forms.ComboBox
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents lblResidenceZip As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblMI As System.Windows.Forms.Label
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents lblResidenceAddr As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents cboGender As System.Windows.Forms.ComboBox
    Friend WithEvents lblGender As System.Windows.Forms.Label
    Friend WithEvents lblDateOfBirth As System.Windows.Forms.Label
    Friend WithEvents grpMailAddr As WIC.Windows.Common.GroupBox
    Friend WithEvents lblMailZip As System.Windows.Forms.Label
    Friend WithEvents lblMailState As System.Windows.Forms.Label
    Friend WithEvents lblMailCity As System.Windows.Forms.Label
    Friend WithEvents lblMailAddr As System.Windows.Forms.Label
    Friend WithEvents txtAuthRepMI As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthRepFirst As System.Windows.Forms.TextBox
    Friend WithEvents lblAuthRepMI As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAuthRepFirst As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ucboMaritalStatus As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents lblMaritalStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ucboEducationLevel As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents lblEduLevel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblRegisterToVote As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ucboRegisterToVote As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents btnRaceEthnicity As System.Windows.Forms.Button

    ''' <summary>
    ''' InitializeComponent runs after every field initializer above, so the staff location fields
    ''' are already filled when the controls are created. Without this call, every WithEvents
    ''' control stays Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call. They are not released
        ' during finalization, when they may already have been collected.
        If disposing Then
            ' components is set only if something assigns it, so it can still be Nothing here. The
            ' check avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' This call is unconditional, so the base form's cleanup runs whether disposing is True or
        ' False.
        MyBase.Dispose(disposing)
    End Sub

End Class
