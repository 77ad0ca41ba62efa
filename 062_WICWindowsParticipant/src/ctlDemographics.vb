' Declares the controls and per-instance state of a participant demographics user control built on
' ctlParticipantControlBase, with no methods of its own. The WithEvents fields hold name, address,
' mailing, homeless, mother, contact, clinic and status inputs, mostly Infragistics labels with
' standard WinForms text boxes, combo boxes and buttons. The private fields carry cached lookup
' lists, certification and income flags, per-tab init and load flags, and EBT household account
' data. Option Strict On means any value read from an Object-typed store such as mControlsHash
' must be cast explicitly.
Option Explicit On
Option Strict On

Imports WIC.Shared.HelpLinkControl
Imports WIC.Windows.Common.Extensions

Partial Public Class ctlDemographics
    Inherits ctlParticipantControlBase

    ''' <summary>
    ''' Held as the IContainer interface type, so any container implementation can be assigned to
    ''' it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because each control field is WithEvents, Handles clauses stay attached to whatever object
    ''' the field holds, and assigning a new control to a field moves the handlers to that control.
    ''' </summary>
    Friend WithEvents lblEmail As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblIDProof As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResidencyProof As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grpPhysicallyPresent As WIC.Windows.Common.GroupBox
    Friend WithEvents radNo As System.Windows.Forms.RadioButton
    Friend WithEvents radYes As System.Windows.Forms.RadioButton
    Friend WithEvents txtEmail As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents lblState As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grpAnnualIncome As WIC.Windows.Common.GroupBox
    Friend WithEvents chkHomeless As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnRaceEthnicity As System.Windows.Forms.Button
    Friend WithEvents lblSocialSecurityNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkLivingWithFosterParents As System.Windows.Forms.CheckBox
    Friend WithEvents lblGender As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnCopyDemographics As System.Windows.Forms.Button
    Friend WithEvents txtComment2 As System.Windows.Forms.TextBox
    Friend WithEvents cboClinicAssigned As System.Windows.Forms.ComboBox
    Friend WithEvents lblTelephone1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboResource As System.Windows.Forms.ComboBox
    Friend WithEvents txtComment1 As System.Windows.Forms.TextBox
    Friend WithEvents lblResource As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblClinicAssigned As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblComment2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblComment1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTelephone2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grpMailAddr As WIC.Windows.Common.GroupBox
    Friend WithEvents lblMailZip As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMailState As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtMailCity As System.Windows.Forms.TextBox
    Friend WithEvents lblMailCity As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMailAddr As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnSameAsResidence As System.Windows.Forms.Button
    Friend WithEvents cboResidenceCity As System.Windows.Forms.ComboBox
    Friend WithEvents cboResidenceCounty As System.Windows.Forms.ComboBox
    Friend WithEvents lblCounty As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResidenceZip As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCity As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtMI As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblDateOfBirth As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMI As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFirstName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblLastName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResidenceAddr As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents grpHomeless As WIC.Windows.Common.GroupBox
    Friend WithEvents cboFixedNighttimeLocation As System.Windows.Forms.ComboBox
    Friend WithEvents lblDateHomelessnessVerified As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFixedNighttimeLocation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboWICStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblWicStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkMigrant As System.Windows.Forms.CheckBox
    Friend WithEvents grpMother As WIC.Windows.Common.GroupBox
    Friend WithEvents txtMotherMI As System.Windows.Forms.TextBox
    Friend WithEvents lblMotherMI As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMotherFirst As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMotherLast As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblReasonNotPresent As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboMedicalHome As System.Windows.Forms.ComboBox
    Friend WithEvents lstHardship As System.Windows.Forms.ListBox

#Region " Constants "

    ''' <summary>
    ''' A fixed length of 2 kept as a constant so every use shares one value.
    ''' </summary>
    Private Const StateLength As Integer = 2
    Private Const NotApplicable As String = "N/A"
    Private Const InfantTitle As String = "Authorized Representative Additional Information"
    ''' <summary>
    ''' ExtIDCol and DescCol are plain string column names, so a misspelling here only shows up at
    ''' run time, not at compile time.
    ''' </summary>
    Private Const ExtIDCol As String = "ExternalID"
    Private Const DescCol As String = "Description"

#End Region

#Region "Member Variables"

    'Demographic tabs event checks
    Private mIsIncomeChanged As Boolean
    ''' <summary>
    ''' Like every Boolean field in this class, it starts False until code sets it.
    ''' </summary>
    Private mIsIncomeEligible As Boolean
    Private mUtil As WIC.Common.Utilities
    Private mFixedLocationListItems As WIC.Participant.FixedLocationListItems
    ''' <summary>
    ''' A non-generic Hashtable stores keys and values as Object, so under Option Strict On each
    ''' lookup needs CType or DirectCast back to the control type.
    ''' </summary>
    Private mControlsHash As Hashtable
    Private mStateCollection As WIC.LocalCache.DictionaryListItems
    Private mIsCertified As Boolean
    Private mIsValidCertification As Boolean
    Private mAreaCode As String
    Private mChildIndex As Integer
    Private mStateProfile As WIC.Common.StateProfile
    ''' <summary>
    ''' Both selected-index fields start at 0, not the -1 a ComboBox uses for no selection, so 0 is
    ''' not a reliable "nothing chosen" marker until the fields are assigned.
    ''' </summary>
    Private mResidencyProofSelectedIndex As Integer
    Private mIdProofSelectedIndex As Integer
    Private mSelectedWICStatus As String
    ''' <summary>
    ''' The three mInitDemo flags are private, while the matching mLoadedDemo flags below are Public
    ''' fields that code outside the class can read and overwrite directly.
    ''' </summary>
    Private mInitDemo1 As Boolean
    Private mInitDemo2 As Boolean
    Private mInitDemo3 As Boolean
    ''' <summary>
    ''' Being public fields rather than properties, writes to these flags run no code and raise no
    ''' notification.
    ''' </summary>
    Public mLoadedDemo1 As Boolean
    Public mLoadedDemo2 As Boolean
    Public mLoadedDemo3 As Boolean
    Private mCurrentAgencyId As String
    Private mCurrentClinicId As String
    Private mCurrentResidenceCounty As String
    Private mMostRecentResidencyProof As WIC.Participant.Member
    ''' <summary>
    ''' A DateTime cannot be Nothing, so until assigned this field holds DateTime.MinValue, midnight
    ''' on 1 January 0001, and a check for "no date" must compare against that value.
    ''' </summary>
    Private mResidencyVerifiedDate As DateTime

    'EBT 
    Private mServiceSite As WIC.Utilities.ServiceSite
    ''' <summary>
    ''' Class-typed fields such as the household account and cardholder owners start as Nothing, so
    ''' reads before assignment need a null check.
    ''' </summary>
    Private mEbtHouseholdAccount As WIC.Participant.EBTHouseholdAccount
    Private mEbtHouseholdAccountPrimaryCardholderOwner As WIC.Common.Utilities.EBTHouseholdAccountCardholderOwner
    Private mEbtHouseholdAccountAlternateCardholderOwner As WIC.Common.Utilities.EBTHouseholdAccountCardholderOwner
    ''' <summary>
    ''' Kept apart from mEbtHouseholdAccount above; both are references, so they point at separate
    ''' data only if separate objects are assigned to them.
    ''' </summary>
    Private mOriginalParticipant As WIC.Participant.Participant
    Private mOriginalEbtHouseholdAccount As WIC.Participant.EBTHouseholdAccount

    'Flag to prevent re-entrant of code (Just like a critical sections)
    Private mInitialContact As WIC.Participant.InitialContact

#End Region

    ''' <summary>
    ''' String fields start as Nothing, which differs from an empty string in reference comparisons
    ''' such as Is Nothing.
    ''' </summary>
    Private mIsVOCCertification As Boolean
    Private mWicStatus As String

End Class
