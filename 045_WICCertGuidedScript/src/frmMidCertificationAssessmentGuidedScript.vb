' Holds the declarations for the mid-certification assessment guided script form: its toolbar,
' status bar, group boxes, link labels and image lists, two user32 window functions, fixed codes,
' texts and sizes, and the private fields that hold form state. The designer region creates
' nothing by itself; controls are built only when the constructor calls InitializeComponent. The
' private fields start as Nothing, False, empty or new objects until other code sets them.
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.Security
Imports WIC.Participant
Imports WIC.FoodInstruments
Imports WIC.Shared
Imports WIC.Utilities
Imports WIC.MailMerge
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.Windows.Participant
Imports WIC.LocalCache

Partial Public Class frmMidCertificationAssessmentGuidedScript
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' OpenIcon restores a minimized window and SetForegroundWindow brings a window to the front;
    ''' both take a native window handle and return a nonzero Integer on success.
    ''' </summary>
    Declare Function OpenIcon Lib "user32" (ByVal hwnd As IntPtr) As Integer
    Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer

    ''' <summary>
    ''' Calls the base form constructor first, then InitializeComponent; every WithEvents control
    ''' field stays Nothing until that call finishes, so code touching the controls must run after
    ''' it.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposes the component container only on an explicit Dispose call and only if it was
        ' created; on the finalizer path managed components are left alone, but the base Dispose
        ' runs either way.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses;
    ''' reassigning a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents tbCertGuidedScript As System.Windows.Forms.ToolBar
    Friend WithEvents tbbEndCertificationProcess As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents chkHighRisk As System.Windows.Forms.CheckBox
    Friend WithEvents lblIssuanceVal As System.Windows.Forms.Label
    Friend WithEvents sbParticipantList As System.Windows.Forms.StatusBar
    Friend WithEvents sbpStatus1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbpStatus2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbpStatus3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents grpCertGuidedScript As System.Windows.Forms.GroupBox
    Friend WithEvents grpHHLDMemberInfo As System.Windows.Forms.GroupBox
    Friend WithEvents imgLstToolBar As System.Windows.Forms.ImageList
    Friend WithEvents imglstCommonToolbar As System.Windows.Forms.ImageList
    Friend WithEvents lblIssuance As System.Windows.Forms.Label
    ''' <summary>
    ''' One link label per certification area, matching the NoPermissionFor texts below, plus
    ''' picDemographics beside the demographic link.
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
    Friend WithEvents picDemographics As System.Windows.Forms.PictureBox
    Friend WithEvents tbbPrint As System.Windows.Forms.ToolBarButton
#End Region

#Region "Private constants"
    ''' <summary>
    ''' Text fragments naming the action a user lacks permission for, one per area of the form.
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
    Private Const NoPermissionForCPA As String = " update CPA Determined Follow-up."
    Private Const NoPermissionForIssueChecks As String = " update Issue Benefits."
    ''' <summary>
    ''' Codes are strings, so comparisons are textual: "3" matches OverIncomeCode but "03" does not.
    ''' </summary>
    Private Const OverIncomeCode As String = "3"
    Private Const CategoricallyIneligibleCode As String = "1"
    Private Const NonResidencyCode As String = "2"
    Private Const NoRiskFactorCode As String = "4"
    ''' <summary>
    ''' Day counts used as plain integers: 30 for homeless verification and 90 for three months.
    ''' </summary>
    Private Const HomelessVerifiedDays As Int32 = 30
    Private Const SOAPType As String = "0"
    Private Const MessageBoxCaption As String = "Mid-certification Assessment Guided Script"
    ''' <summary>
    ''' Grid column settings for the risk factor table: code column 80 pixels plus description 330
    ''' gives 410 pixels of column width.
    ''' </summary>
    Private Const RiskFactorIdColumn As String = "RiskFactorCode"
    Private Const IsHighRiskColumn As String = "IsHighRiskChar"
    Private Const RiskFactorIdHeaderText As String = "Risk Factor"
    Private Const RiskFactorIdWidth As Integer = 80
    Private Const RiskFactorDescriptionColumn As String = "Description"
    Private Const RiskFactorDescriptionText As String = "Description"
    Private Const RiskFactorDescriptionWidth As Integer = 330
    ''' <summary>
    ''' Executable file name, kept with the toolbar texts below.
    ''' </summary>
    Private Const ParticipantList As String = "ParticipantList.exe"
    Private Const SearchToolText As String = "Participant Search"
    Private Const WaitingListToolText As String = "Waiting List"
    Private Const OutputsToolText As String = "System Outputs"
    Private Const SystemToolsToolText As String = "System Tools"
    Private Const ReviewCertificationToolText As String = "Event Log - Review Certification for Errors"
    Private Const EndCertificationToolText As String = "End Mid-certification Assessment"
    Private Const CloseCertificationToolText As String = "Close Mid-certification Assessment"
    ''' <summary>
    ''' Two risk factor codes kept as strings, "503" and the anemia code "201".
    ''' </summary>
    Private Const RiskFactorId As String = "503"
    Private Const CertificationInfoCorrect As String = "Certification information is correct."
    Private Const AnemiaRFCode As String = "201"
    Private Const ThreeMonthsInDays As Int32 = 90
    Private Const ViewWaitingListPermissionMessage As String = "View Waiting List."
    ''' <summary>
    ''' Fixed count of 21 report parameters, kept as an Int32.
    ''' </summary>
    Private Const ReportParameterCount As Int32 = 21
    Private Const ReviewCertErrorHeading As String = "Certification error report for participantname"
    ''' <summary>
    ''' An ampersand marks the next letter as a menu access key, so "&amp;Documents" shows an
    ''' underlined D and responds to Alt+D.
    ''' </summary>
    Private Const Documents As String = "&Documents"
    Private Const Labels As String = "&Labels"
    Private Const Reports As String = "&Reports"
    Private Const ClearOnsiteList As String = "Clear &On-site List"
    Private Const ChangePassword As String = "Change &Password"
    Private Const SelectClinic As String = "Select &Clinic"
    Private Const SelectDefaultPrinters As String = "Select &Default Printers"

#End Region

#Region "Private Variables"
    Private mCurrentApplicationAreaCode As String
    Private mCertificationStep As CertificationStepTypeEnum
    Private mParticipant As WIC.Participant.Participant
    ''' <summary>
    ''' Dim at class level is Private, so this field has the same access as its neighbours despite
    ''' the different keyword.
    ''' </summary>
    Dim mResourceManager As New WIC.Common.ResourceManager
    Private mStatusList As New ImageList
    Private mRiskFactorReferences As New RiskFactorReferences
    Private mMembers As Members
    Private mDataGridTableStyle As DataGridTableStyle
    Private mEducationTopics As EducationTopics
    Private mCloseParticipantFolder As Boolean
    Private mOriginalParticipant As WIC.Participant.Participant
    Private mApplicantCertified As Boolean
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string methods can be called on it before
    ''' any selection is stored.
    ''' </summary>
    Private mUserSelection As String = ""
    ''' <summary>
    ''' Starts True, unlike the other flags below, which start False.
    ''' </summary>
    Private mIsInvokedFromEndCert As Boolean = True
    Private mServiceSite As ServiceSite
    Private mExitCGS As Boolean = False
    Private mRemovedPendingCert As Boolean = False
    Private mInRecertification As Boolean = False
#End Region

End Class
