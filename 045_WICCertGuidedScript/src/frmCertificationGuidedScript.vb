' Declares the designer-managed controls, state fields and constants of a Windows Forms form that
' inherits from the DRALENIA.BPDS form base class. The controls are a toolbar, a status bar, group
' boxes, link labels, picture boxes and a main menu. Its state covers the participant, household
' members, education topics and service site being handled. The constructor runs base construction
' and then InitializeComponent, and Dispose releases the component container before delegating to
' the base class. The constants hold toolbar texts, message fragments, grid column settings,
' codes, day counts and menu captions, and two Win32 functions are imported from user32.
#Region " Option Statements "
Option Explicit On 
Option Strict On
#End Region

Imports WIC.Participant
Imports System.Windows.Forms
Imports WIC.Windows.Common
Imports System.Drawing
Imports WIC.Utilities
Imports WIC.Security
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Reporting
Imports WIC.Windows.Participant
Imports WIC.Windows.Participant.Controls
Imports WIC.MailMerge
Imports System.Drawing.Printing
Imports WIC.Windows.Reporting

Partial Public Class frmCertificationGuidedScript
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Builds the form in a fixed order: the base form first, then field initializers, then
    ''' InitializeComponent.
    ''' </summary>
    Public Sub New()
        ' This call must stay the first statement, because Visual Basic only allows a base
        ' constructor call as the opening line of a constructor.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag limits cleanup of managed objects to explicit Dispose calls, not
        ' finalization. The Nothing check keeps Dispose from throwing when no container was
        ' created.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container disposes every component that was added to it.
            components.Dispose()
        End If
        ' Runs whether or not disposing is True, so the inherited form always gets to release its
        ' own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these with WithEvents is what lets Handles clauses attach event handlers directly
    ''' to these fields.
    ''' </summary>
    Friend WithEvents tbCertGuidedScript As System.Windows.Forms.ToolBar
    Friend WithEvents tbbReviewCertforErrors As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbEndCertificationProcess As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents chkHighRisk As System.Windows.Forms.CheckBox
    Friend WithEvents lblIssuanceVal As System.Windows.Forms.Label
    ''' <summary>
    ''' The status bar shows its text through the three panels declared with it rather than through
    ''' its own Text.
    ''' </summary>
    Friend WithEvents sbParticipantList As System.Windows.Forms.StatusBar
    Friend WithEvents sbpStatus1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbpStatus2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbpStatus3 As System.Windows.Forms.StatusBarPanel
    ''' <summary>
    ''' This second toolbar is separate from tbCertGuidedScript and has its own image list,
    ''' imglstCommonToolbar.
    ''' </summary>
    Friend WithEvents tbCommon As System.Windows.Forms.ToolBar
    Friend WithEvents tbbSearch As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbWaitingList As System.Windows.Forms.ToolBarButton
    Friend WithEvents grpCertGuidedScript As System.Windows.Forms.GroupBox
    Friend WithEvents grpHHLDMemberInfo As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each image list feeds the toolbar it is assigned to, and buttons pick images by index or key
    ''' within that list.
    ''' </summary>
    Friend WithEvents imgLstToolBar As System.Windows.Forms.ImageList
    Friend WithEvents imglstCommonToolbar As System.Windows.Forms.ImageList
    Friend WithEvents lblIssuance As System.Windows.Forms.Label
    ''' <summary>
    ''' These link labels each expose a LinkClicked event through WithEvents.
    ''' </summary>
    Friend WithEvents lnkDemographic As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkHealthInformation As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkHWB As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkImmunizations As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkRiskFactors As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkReferrals As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkNutritionEdu As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkFoodPrescription As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCreateSoapNote As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCPADeterminedFollowup As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkIssueChecks As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' The picture boxes are separate controls from the link labels; any pairing between them
    ''' exists only through their names.
    ''' </summary>
    Friend WithEvents picDemographics As System.Windows.Forms.PictureBox
    Friend WithEvents picHealthInformation As System.Windows.Forms.PictureBox
    Friend WithEvents picHWB As System.Windows.Forms.PictureBox
    Friend WithEvents picImmunization As System.Windows.Forms.PictureBox
    Friend WithEvents picDietIntake As System.Windows.Forms.PictureBox
    Friend WithEvents picRiskfactors As System.Windows.Forms.PictureBox
    Friend WithEvents picIssueChecks As System.Windows.Forms.PictureBox
    Friend WithEvents picCPAFollowup As System.Windows.Forms.PictureBox
    Friend WithEvents picSoapNote As System.Windows.Forms.PictureBox
    Friend WithEvents picFoodPrescription As System.Windows.Forms.PictureBox
    Friend WithEvents picNutritionEducation As System.Windows.Forms.PictureBox
    Friend WithEvents picReferrals As System.Windows.Forms.PictureBox
    Friend WithEvents miFile As System.Windows.Forms.MenuItem
    Friend WithEvents miParticipantSearch As System.Windows.Forms.MenuItem
    Friend WithEvents miWaitinglist As System.Windows.Forms.MenuItem
    Friend WithEvents miSystemOutputs As System.Windows.Forms.MenuItem
    Friend WithEvents miSystemTools As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents miGuidedScript As System.Windows.Forms.MenuItem
    Friend WithEvents miDemographics As System.Windows.Forms.MenuItem
    Friend WithEvents miActivities As System.Windows.Forms.MenuItem
    Friend WithEvents miManageAlerts As System.Windows.Forms.MenuItem
    Friend WithEvents miManageNotes As System.Windows.Forms.MenuItem
    Friend WithEvents miHealthInformation As System.Windows.Forms.MenuItem
    Friend WithEvents miHWB As System.Windows.Forms.MenuItem
    Friend WithEvents miImmunizations As System.Windows.Forms.MenuItem
    Friend WithEvents miDietIntake As System.Windows.Forms.MenuItem
    Friend WithEvents miRiskFactors As System.Windows.Forms.MenuItem
    Friend WithEvents miReferrals As System.Windows.Forms.MenuItem
    Friend WithEvents miNutritionEdu As System.Windows.Forms.MenuItem
    Friend WithEvents miFoodPrescription As System.Windows.Forms.MenuItem
    Friend WithEvents miCreateSoapNote As System.Windows.Forms.MenuItem
    Friend WithEvents miCPAFollowup As System.Windows.Forms.MenuItem
    Friend WithEvents miIssueChecks As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents miCertForErrors As System.Windows.Forms.MenuItem
    Friend WithEvents miEndCert As System.Windows.Forms.MenuItem
    Friend WithEvents miCloseCert As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents miWorkWithAnotherHHLDMem As System.Windows.Forms.MenuItem
    Friend WithEvents miHelp As System.Windows.Forms.MenuItem
    Friend WithEvents miHelpOnScreen As System.Windows.Forms.MenuItem
    Friend WithEvents miWicHelpTopics As System.Windows.Forms.MenuItem
    Friend WithEvents miAboutWic As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The MainMenu is the root that holds the top-level menu items declared above.
    ''' </summary>
    Friend WithEvents mnuCertGuidedScript As System.Windows.Forms.MainMenu
    Friend WithEvents miDocuments As System.Windows.Forms.MenuItem
    Friend WithEvents miLabels As System.Windows.Forms.MenuItem
    Friend WithEvents tbbPrint As System.Windows.Forms.ToolBarButton

#End Region

#Region "Member variables"
    Private mCurrentApplicationAreaCode As String
    Private mParticipant As WIC.Participant.Participant
    ''' <summary>
    ''' Field initializers run right after MyBase.New and before InitializeComponent. These objects
    ''' therefore already exist when the constructor's body starts and are never Nothing after
    ''' construction.
    ''' </summary>
    Private mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
    Private mStatusList As ImageList = New ImageList
    Private mRiskFactorReferences As RiskFactorReferences = New RiskFactorReferences
    Private mMembers As Members
    Private mDataGridTableStyle As DataGridTableStyle
    Private mEducationTopics As EducationTopics
    ''' <summary>
    ''' Boolean fields without an initializer start as False.
    ''' </summary>
    Private mCloseParticipantFolder As Boolean
    Private mOriginalParticipant As WIC.Participant.Participant
    Private mApplicantCertified As Boolean
    Private mUserSelection As String = ""
    ''' <summary>
    ''' This flag starts as True, unlike the other Boolean flags here, which start as False.
    ''' </summary>
    Private mIsInvokedFromEndCert As Boolean = True
    Private mServiceSite As ServiceSite
    Private mRemovedPendingCert As Boolean = False
    Private mInRecertification As Boolean = False
    ''' <summary>
    ''' The codes are strings, so comparisons against them are text comparisons. For example, "01"
    ''' would not match "1".
    ''' </summary>
    Private Const CategoricallyIneligibleCode As String = "1"
    Private Const NonResidencyCode As String = "2"
    Private Const NoRiskFactorCode As String = "4"
    ''' <summary>
    ''' A day count, as opposed to months or a TimeSpan, so any date arithmetic using it has to add
    ''' or compare whole days.
    ''' </summary>
    Private Const HomelessVerifiedDays As Integer = 30
    Private Const SOAPType As String = "0"
#End Region

#Region "Constants"
    ''' <summary>
    ''' These are plain literal texts for the toolbar, so changing a button's label here has no
    ''' effect on the menu items.
    ''' </summary>
    Private Const SearchToolText As String = "Participant Search"
    Private Const WaitingListToolText As String = "Waiting List"
    Private Const OutputsToolText As String = "System Outputs"
    Private Const SystemToolsToolText As String = "System Tools"
    Private Const ReviewCertificationToolText As String = "Event Log - Review Certification for Errors"
    Private Const EndCertificationToolText As String = "End Certification Process"
    Private Const CloseCertificationToolText As String = "Close Certification"

    ''' <summary>
    ''' Most of these fragments begin with a space so that they read as a sentence when appended
    ''' directly to another string.
    ''' </summary>
    Private Const NoPermissionForDemographics As String = " update Demographics."
    Private Const NoPermissionForHealthInfo As String = " update Health Information."
    Private Const NoPermissionForHWB As String = " update Height Weight and Blood."
    Private Const NoPermissionForImmunization As String = " update Immunizations."
    Private Const NoPermissionForVENA As String = "add Nutrition Assessment Contacts."
    Private Const NoPermissionForRiskFactors As String = " update RiskFactors/HighRisk."
    Private Const NoPermissionForReferrals As String = " update Referrals/Other Programs."
    Private Const NoPermissionForNutrition As String = " update Nutrition Education."
    Private Const NoPermissionForFoodPrescription As String = " update Food Prescription."
    Private Const NoPermissionForSoapNote As String = " update CreateSOAP Notes."
    Private Const MessageBoxCaption As String = "Certification Guided Script"
    ''' <summary>
    ''' This column name must match a field or property name in the bound data exactly, or the grid
    ''' will not show values in that column.
    ''' </summary>
    Private Const RiskFactorIdColumn As String = "RiskFactorCode"
    Private Const RiskFactorIdHeaderText As String = "Risk Factor"
    ''' <summary>
    ''' DataGrid column widths are in pixels, so the two columns together take 80 + 330 = 410
    ''' pixels.
    ''' </summary>
    Private Const RiskFactorIdWidth As Integer = 80
    Private Const RiskFactorDescriptionColumn As String = "Description"
    Private Const RiskFactorDescriptionText As String = "Description"
    ''' <summary>
    ''' Widening this column beyond the space the grid leaves after the 80-pixel code column will
    ''' bring up a horizontal scrollbar.
    ''' </summary>
    Private Const RiskFactorDescriptionWidth As Integer = 330

    'Added for Defect #12938 - "Certification information is correct." checkbox
    Private Const CertificationInfoCorrect As String = "Certification information is correct."

    'Changes made for WI535301 - Defect;- 12649 begins 
    Private Const AnemiaRFCode As String = "201"

    'Changes made for WI535301 - Defect;- 12649 begin
    Private Const ThreeMonthsInDays As Int32 = 90
    'Changes made for WI535301 - Defect;- 12649 end

    Private Const ViewWaitingListPermissionMessage As String = "View Waiting List."

    'Note: Update this constant if the number of parameters in reporting service changes'
    Private Const ReportParameterCount As Integer = 21
    'Constants used while building the Review Certification Error report
    Private Const ReviewCertErrorHeading As String = "Certification error report for participantname"

    'Activate Previously opened SDF#18625
    Declare Function OpenIcon Lib "user32" (ByVal hwnd As IntPtr) As Integer
    ''' <summary>
    ''' In Win32, OpenIcon restores a minimized window and SetForegroundWindow brings a window to
    ''' the front. Both return zero on failure, so callers can test the Integer result.
    ''' </summary>
    Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer
    'Activate Previously opened SDF#18625
    'Add constants for Menu Names for SDF#19524
    Private Const Documents As String = "&Documents"
    ''' <summary>
    ''' The ampersand marks the access key. For example, "&amp;Labels" is shown as Labels with L
    ''' underlined and can be opened with Alt+L.
    ''' </summary>
    Private Const Labels As String = "&Labels"
    Private Const Reports As String = "&Reports"
    ''' <summary>
    ''' An ampersand in the middle of a caption underlines the next letter, so this caption uses O
    ''' as its access key.
    ''' </summary>
    Private Const ClearOnsiteList As String = "Clear &On-site List"
    Private Const ChangePassword As String = "Change &Password"
    Private Const SelectClinic As String = "Select &Clinic"
    ''' <summary>
    ''' Because these are raw captions that include the ampersand, any comparison against a menu
    ''' item's Text must include it too.
    ''' </summary>
    Private Const SelectDefaultPrinters As String = "Select &Default Printers"
    'Add constants for Menu Names for SDF#19524

#End Region


End Class
