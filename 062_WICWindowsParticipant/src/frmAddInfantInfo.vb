' Declares the controls, shared working state and fixed values of a form for adding or editing an
' infant's birth, breastfeeding and linked-participant details, along with its constructor and
' disposal. The WithEvents control fields let the class's event handlers bind to them through
' Handles clauses. The private fields hold the infant, the infant collection, the participant,
' rule results and mode flags that the form's logic reads and updates. The constants give entry
' bounds for birth weight and height and fixed strings for captions, statuses and codes.
Imports WIC.Breastfeeding
Imports WIC.Common
Imports WIC.Participant
Imports DRALENIA.BPDS.Rules
Imports WIC.Common.Constants
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports DRALENIA.FoodInstruments
Imports DRALENIA.Security.UserInfoService
Imports WIC.ServiceAgents
Imports Wic.Shared
Imports WIC.Security


Partial Public Class frmAddInfantInfo
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Container for designer-created components; it may be Nothing, so Dispose checks it before
    ''' releasing it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves its Handles-bound
    ''' handlers to that control.
    ''' </summary>
    Friend WithEvents chkBreastfeedingNow As System.Windows.Forms.CheckBox
    Friend WithEvents lblBreastfeedReasonStopped As System.Windows.Forms.Label
    Friend WithEvents lblBreastfeedEndDate As System.Windows.Forms.Label
    Friend WithEvents lblBreastfeedAmount As System.Windows.Forms.Label
    Friend WithEvents chkInfantOnWIC As System.Windows.Forms.CheckBox
    Friend WithEvents btnLinkedParticipant As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cboGender As System.Windows.Forms.ComboBox
    Friend WithEvents lblStateWICNMVal As System.Windows.Forms.Label
    Friend WithEvents lblStateWICIDVal As System.Windows.Forms.Label
    Friend WithEvents lblStateWICIDText As System.Windows.Forms.Label
    Friend WithEvents lblStateWICNMText As System.Windows.Forms.Label
    Friend WithEvents cboInfantStatusAtBirth As System.Windows.Forms.ComboBox
    Friend WithEvents grpBreastFeedingInfo As WIC.Windows.Common.GroupBox
    Friend WithEvents grpEverBreastFed As WIC.Windows.Common.GroupBox
    Friend WithEvents grpBirthInfo As WIC.Windows.Common.GroupBox
    Friend WithEvents grpStateWICInfo As WIC.Windows.Common.GroupBox
    Friend WithEvents lblEighth As System.Windows.Forms.Label
    Friend WithEvents lblIn As System.Windows.Forms.Label
    Friend WithEvents lblOzs As System.Windows.Forms.Label
    Friend WithEvents lblLbs As System.Windows.Forms.Label
    Friend WithEvents lblGender As System.Windows.Forms.Label
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents lblWeight As System.Windows.Forms.Label
    Friend WithEvents lblInfantStatusAtBirth As System.Windows.Forms.Label
    ''' <summary>
    ''' Masked edit fields for birth height in whole inches plus eighths, and birth weight in pounds
    ''' plus ounces, matching the units of the Minimum and Maximum constants below.
    ''' </summary>
    Friend WithEvents umeBirthHeightIn As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeBirthHeight8ths As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeBirthWeightLbs As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeBirthWeightOzs As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblBreastfeedingVerifiedDate As System.Windows.Forms.Label
    Friend WithEvents lblDateOfSupplementalFeeding As System.Windows.Forms.Label
    Friend WithEvents radEverBreastFedYes As System.Windows.Forms.RadioButton

    Private mInfant As PostPartumInfant
    Private mPostPartumInfants As PostPartumInfants
    Private mParticipant As WIC.Participant.Participant
    ''' <summary>
    ''' Created with the form, so a rules object already exists before any validation runs.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mDlgLinkedParticipant As frmLinkedParticipant
    Private mFlag As Boolean = False
    Private mParticipantLinkItems As New ParticipantLinkItems
    Private mSelectedInfantId As Integer = -1
    Private mOperationType As String
    Private mOriginalAmountBFCode As String
    Private mUtils As WIC.Common.Utilities
    Private mResourceManager As New ResourceManager
    Private mIsViewOnly As Boolean
    Private mInactiveFoodItemsIndexes As New ArrayList()
    Private mSelectedInfant As SelectedInfant
    Private mIsStateOfficeViewOnlyMode As Boolean = False
    Private mCheckedFired As Boolean = False
    Private mIsInCGSMode As Boolean = False
    Private mBFReasonsStopped As New List(Of Integer)
    Private mActualDeliveryDate As DateTime
    Private mRequiredFields As New WIC.Utilities.RequiredFields
    Private mIsVocCertification As Boolean = False
    ''' <summary>
    ''' Starts True, so any code that checks it treats the form as still loading until something
    ''' sets it False.
    ''' </summary>
    Private mLoading As Boolean = True

    ''' <summary>
    ''' Entry ranges are 0 to 40 pounds, 1 to 15 ounces, 1 to 99 inches and 0 to 7 eighths; for
    ''' example, 7 eighths is 7/8 inch, just under one inch, and 15 ounces is the last value below a
    ''' full pound of 16.
    ''' </summary>
    Private Const MinimumLbs As Integer = 0
    Private Const MaximumLbs As Integer = 40
    Private Const MinimumOzs As Integer = 1
    Private Const MaximumOzs As Integer = 15
    Private Const MinimumIns As Integer = 1
    Private Const MaximumIns As Integer = 99
    Private Const MinimumEigths As Integer = 0
    Private Const MaximumEigths As Integer = 7
    Private Const Nine As Integer = 9
    Private Const NotApplicable As String = "N/A"
    Private Const NotApplicable1 As String = "4"
    Private Const BirthHeightIn As String = "Birth Height In"
    Private Const BirthHeight8ths As String = "Birth Height 8ths"
    Private Const BirthWeightLbs As String = "Birth Weight Lbs"
    Private Const BirthWeightOzs As String = "Birth Weight Ozs"
    Private Const StillbornMiscarriageAbortion As String = "Stillborn, Miscarriage, or Abortion"
    Private Const NotAliveAtPostpartumVisit As String = "Not Alive at Postpartum Visit"
    Private Const ExclusivelyBreastfeeding As String = "Exclusively Breastfeeding"
    Private Const FullyBreastfeeding As String = "Fully Breastfeeding"
    ''' <summary>
    ''' Single-letter answers for whether the infant was ever breastfed: yes, no or unknown.
    ''' </summary>
    Private Const HasBreastfed As String = "Y"
    Private Const HasNotBreastfed As String = "N"
    Private Const BreastfedUnknown As String = "U"
    ''' <summary>
    ''' Window captions for the edit and add modes of the form.
    ''' </summary>
    Private Const EditInfantInformation As String = "Edit Infant Information"
    Private Const AddInfantInformation As String = "Add Infant Information"
    Private Const ExclusivelyBreastfeedingCode As String = "1"
    ''' <summary>
    ''' Single-letter base food category codes for cheese, juice, milk and beans.
    ''' </summary>
    Private Const BaseFoodCategoryForCheese As String = "E"
    Private Const BaseFoodCategoryForJuice As String = "F"
    Private Const BaseFoodCategoryForMilk As String = "B"
    Private Const BaseFoodCategoryForBeans As String = "C"
    ''' <summary>
    ''' Age method codes for months and years.
    ''' </summary>
    Private Const AgeMethodCodeMonths As String = "M"
    Private Const AgeMethodCodeYears As String = "Y"
    Private Const EnterKey As String = "13"
    Private Const BeansFoodItemId As Integer = 40
    Private Const DateFormat As String = "mm/dd/yyyy"

    ''' <summary>
    ''' InitializeComponent must run first, so every control field exists before any other code
    ''' touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, meaning Dispose was called
        ' explicitly and not from finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed in both cases and after the components, so its own resources
        ' are released last.
        MyBase.Dispose(disposing)
    End Sub
End Class
