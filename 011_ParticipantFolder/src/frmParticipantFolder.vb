' Holds the designer-side setup of the participant folder form: its constructor, its disposal of
' the component container, the control and menu fields that the designer wires up, and the private
' state and constant text the class works from. The form is kept hidden while InitializeComponent
' runs. Dispose releases the container before the base form cleans up. The fields are Private and
' shared by every member of the class. The WithEvents fields let Handles clauses bind to the
' events of whatever object is assigned to them. Two user32 functions are declared for restoring a
' window and bringing it to the front.
#Region " Imports statements "

Imports System.Windows.Forms
Imports WIC.Windows.Calendar
Imports WIC.Messages.AppStateListener
Imports WIC.Security
Imports WIC.Participant
Imports WIC.Shared
Imports WIC.FoodInstruments
Imports WIC.Windows.FoodInstruments
Imports MemoryMappedCache
Imports WIC.MailMerge
Imports WIC.Windows.Reporting
Imports WIC.ServiceAgents
Imports WIC.Windows.Inventory
Imports WIC.Inventory
Imports WIC.Windows.Common

#End Region

Partial Public Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Component Designer generated code"

    ''' <summary>
    ''' Calls the base constructor first, so the base form is fully built before this class changes
    ''' Visible or adds controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' Set before InitializeComponent runs, so the form is not shown while its controls and
        ' properties are being assigned.
        Me.Visible = False
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The standard dispose pattern: the disposing flag separates an explicit Dispose call from
    ''' finalization.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose. The Nothing check covers
        ' the case where no container was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs last, so the base form's own cleanup happens after this class's container has been
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' The designer's container for components that need disposal. It is released in Dispose above.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses.
    ''' Reassigning a field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents LocalBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tbCommon As System.Windows.Forms.ToolBar
    Friend WithEvents tbbWaitingList As System.Windows.Forms.ToolBarButton
    Friend WithEvents upcVena As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents CtlVenaContacts As WIC.Windows.Participant.ctlInterviewAgencyTab
    Friend WithEvents miEBTHHDemo As System.Windows.Forms.MenuItem
    Friend WithEvents miPrintEBTAcctBal As System.Windows.Forms.MenuItem
    Friend WithEvents miEBTCardHist As System.Windows.Forms.MenuItem
    Friend WithEvents miEBTTransHist As System.Windows.Forms.MenuItem
    Friend WithEvents upcCertificationHistory As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents CtlCertificationHistory As WIC.Windows.Participant.ctlCertificationHistory
    Friend WithEvents miFoodAdjustmentWizard As System.Windows.Forms.MenuItem
    Friend WithEvents miAddEBTSet As System.Windows.Forms.MenuItem
    Friend WithEvents miUnlockLockedHousehold As System.Windows.Forms.MenuItem
    Friend WithEvents tbbManageAlerts As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbManageNotes As System.Windows.Forms.ToolBarButton
    Friend WithEvents miGenerateNoticetoPBFMom As System.Windows.Forms.MenuItem
    Friend WithEvents miCertifications As System.Windows.Forms.MenuItem
    Friend WithEvents miCertification As System.Windows.Forms.MenuItem
    Friend WithEvents miAssignRiskFactors As System.Windows.Forms.MenuItem
    Friend WithEvents miVocCertification As System.Windows.Forms.MenuItem
    Friend WithEvents miMidCertificationAssessment As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents miRemoveIncompleteCert As System.Windows.Forms.MenuItem
    Friend WithEvents miRemoveMidCert As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents pnlRiskFactors As System.Windows.Forms.Panel
    Friend WithEvents btnAssignRiskFactors As System.Windows.Forms.Button
    Friend WithEvents GroupBox11 As WIC.Windows.Common.GroupBox
    Friend WithEvents GroupBox9 As WIC.Windows.Common.GroupBox
    Friend WithEvents GroupBox10 As WIC.Windows.Common.GroupBox
    Friend WithEvents GroupBox16 As WIC.Windows.Common.GroupBox
    Friend WithEvents GroupBox12 As WIC.Windows.Common.GroupBox
    Friend WithEvents miAssignVOCRiskFactors As System.Windows.Forms.MenuItem
    Friend WithEvents miCardDiagnostics As System.Windows.Forms.MenuItem
    Friend WithEvents miPrintCertificationNotice As System.Windows.Forms.MenuItem

#End Region

#Region "   Private member variables "

    Private mResourceManager As WIC.Common.ResourceManager                        'variable declared for resource manager  
    Private mMembers As WIC.Participant.Members
    Private mParticipant As WIC.Participant.Participant
    Private mOriginalParticipant As WIC.Participant.Participant
    Private mSelectedIndex As Integer
    ''' <summary>
    ''' Created along with the field, so it is never Nothing once the form is constructed.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Public rather than Private, so code outside the form can read and set it directly.
    ''' </summary>
    Public StateWICId As String

    Private mCurrentApplicationAreaCode As String
    ''' <summary>
    ''' Starts as True when the form is constructed. Any check of it sees the form as loading until
    ''' something sets it to False.
    ''' </summary>
    Private mIsFormLoading As Boolean = True
    Private mInvokeCGS As Boolean
    Private mListener As ApplicationStateListener
    Private mServiceSite As WIC.Utilities.ServiceSite
    ''' <summary>
    ''' These flags are initialised to False explicitly. A Visual Basic Boolean field would default
    ''' to False anyway.
    ''' </summary>
    Private mHadPreviousEBTPending As Boolean = False
    Private mEbtSetupCompleted As Boolean = False
    Private mIsEBT As Boolean = False
    Private mIsEBTOffline As Boolean = False
    Private mHasChecks As Boolean = False
    Private mGeneratedNotice4MomOfInfants4IssueBenefits As Boolean = False
    Private mIsTransferred As Boolean
    Private mEbtCommunicationFailed As Boolean = False
    Private mRemovedIncompleteCert As Boolean = False
    Private mFixedLocationListUpdated As Boolean = False
    Private mHasSaved As Boolean = False
    Private mParticipantChanged As Boolean = False

    Private mShouldSaveChangesActuallySave As Boolean = False
    ''' <summary>
    ''' Created with the form, so it holds an instance from construction onward rather than Nothing.
    ''' </summary>
    Private mInitialContact As InitialContact = New InitialContact()
    ''' <summary>
    ''' Created at field initialisation, before the constructor body runs. Because it is WithEvents,
    ''' its events can be handled with Handles clauses.
    ''' </summary>
    Private WithEvents mMIMETOPreferences As New MIMETOPreferences
    Private mAgencyID As String
    Private mClinicID As String

    Private Const NoPermissionText As String = "add an income screening contact"
    Private Const MessageBoxCaption As String = "Participant Folder"
    Private Const CertificationDays As Integer = 45
    Private Const HomelessVerifiedDays As Integer = 30

    'menu items
    Private Const ReinstateTerminatedParticipant As String = "Reinstate Terminated Participant"
    Private Const ExclusivelyBreastfeedingCode As String = "1"
    Private Const ReceivingMoreThanMaximumFormulaCode As String = "5"
    Private Const Spanish As String = "A"
    ''' <summary>
    ''' The leading space lets each phrase follow other text directly when the two are concatenated.
    ''' </summary>
    Private Const IssueBreastfeedingItemsMessage As String = " manage breastfeeding supplies."
    Private Const RemoveIncompleteCertMessage As String = " remove the incomplete certification."
    Private Const ScanDocumentMessage As String = " Scan a Document."
    Private Const ViewScanDocumentMessage As String = " view Scanned Documents."

    ''' <summary>
    ''' In menu text, the ampersand marks the next character as the access key. For example, "Clear
    ''' &amp;On-site List" is displayed as "Clear On-site List" with O underlined, and O selects it
    ''' from the open menu.
    ''' </summary>
    Private Const Documents As String = "&Documents"
    Private Const Labels As String = "&Labels"
    Private Const Reports As String = "&Reports"
    Private Const ClearOnsiteList As String = "Clear &On-site List"
    Private Const ChangePassword As String = "Change &Password"
    Private Const SelectClinic As String = "Select &Clinic"
    Private Const SelectDefaultPrinters As String = "Select &Default Printers"
    Private Const UnlockLockedHousehold As String = "&Unlock Locked Household"

    Private Const ValueUndefined As Double = -1

    ''' <summary>
    ''' Five consecutive integer IDs from 1 to 5, each distinct, so comparing against one of them
    ''' singles out exactly one name.
    ''' </summary>
    Private Const FoodStampsID As Integer = 1
    Private Const TanfID As Integer = 2
    Private Const MedicaidID As Integer = 3
    Private Const FDPIRID As Integer = 4
    Private Const OtherID As Integer = 5

    Private Const PREGNANT_BF_ALERT_TEXT As String = "This household contains a member who is pregnant and breastfeeding.  Please review breastfeeding amount."
#End Region


#Region "   Dll import "
    ''' <summary>
    ''' Win32 OpenIcon restores a minimized window from its handle and returns nonzero on success.
    ''' </summary>
    Public Declare Function OpenIcon Lib "user32" (ByVal hwnd As IntPtr) As Integer
    ''' <summary>
    ''' Win32 SetForegroundWindow brings the window with this handle to the front and returns
    ''' nonzero on success.
    ''' </summary>
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer
#End Region

End Class
