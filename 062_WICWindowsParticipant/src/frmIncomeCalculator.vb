' Declares the controls, constants and working state of a Windows form that shows current income
' lines in a grid and pairs adjunctive-eligibility check boxes with proof combo boxes. The
' constructor builds the controls through InitializeComponent, and Dispose releases the designer's
' component container before handing off to the base form. The constants supply grid column
' mappings, headers and widths, currency formats, text separators and household size bounds. The
' private fields hold the household, member, participant, income contacts, adjunctive eligibility
' contacts and a set of lists and flags that the form works on.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Security
Imports WIC.Windows.Common

Partial Public Class frmIncomeCalculator
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    ''' <summary>
    ''' Grid of current income lines; its columns are described by the mapping, header and width
    ''' constants below.
    ''' </summary>
    Friend WithEvents dgCurrentIncome As WIC.Windows.Common.DataGrid
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents grpAdjunctiveElig As WIC.Windows.Common.GroupBox
    Friend WithEvents grpCurrentIncome As WIC.Windows.Common.GroupBox
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents lblHouseholdSize As System.Windows.Forms.Label
    Friend WithEvents txtHouseHoldSize As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblTotalAmountPerMonthVal As System.Windows.Forms.Label
    Friend WithEvents lblTotalAmoutPerMonthText As System.Windows.Forms.Label
    Friend WithEvents grpTreeviewPanel As System.Windows.Forms.Panel
    Friend WithEvents CtlIncomeHistory As ctlIncomeHistory
    Friend WithEvents pnlAdjunctiveEligibility As System.Windows.Forms.Panel
    ''' <summary>
    ''' Each check box chkAdjEligN is paired with the combo box cboAdjEligProofN of the same number;
    ''' the pairs are declared in mixed order, so match them by number rather than by position.
    ''' </summary>
    Friend WithEvents cboAdjEligProof5 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig5 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof4 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig4 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdjEligProof2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdjEligProof1 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdjElig2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdjElig1 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof9 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig9 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof8 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig8 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof7 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig7 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof6 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig6 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof11 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig11 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof10 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig10 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof14 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig14 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof13 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig13 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof12 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig12 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof19 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig19 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof18 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig18 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof17 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig17 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof16 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig16 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof15 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig15 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof20 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig20 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof25 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig25 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof24 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig24 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof23 As System.Windows.Forms.ComboBox

#Region "Private Constants"

    Private Const InitialWindowTitle As String = "Income Calculator"
    ''' <summary>
    ''' Mapping names are the data columns the grid binds to, while the header constants are the
    ''' captions the user sees; Description serves as both a mapping and a header.
    ''' </summary>
    Private Const FrequencyMappingColumn As String = "FrequencyDescription"
    Private Const DescriptionMappingColumn As String = "Description"
    Private Const AmountPerMonthMappingColumn As String = "AmountPerMonth"


    Private Const FrequencyHeaderColumn As String = "Frequency"
    Private Const DescriptionHeaderColumn As String = "Description"
    Private Const AmountPerMonthHeaderColumn As String = "Amount per Month"


    ''' <summary>
    ''' Column widths in pixels, in the same frequency, description and amount order as the mapping
    ''' and header constants.
    ''' </summary>
    Private Const FrequencyHeaderColumnWidth As Integer = 70
    Private Const DescriptionHeaderColumnWidth As Integer = 150
    Private Const AmountPerMonthHeaderColumnWidth As Integer = 100

    ''' <summary>
    ''' Used with String.Format. The '#' digits suppress a zero value, so 0 formats as just "$" and
    ''' 1234.4 as "$1234"; CurrencyValueWithZero uses '0' so a zero amount shows as "$0".
    ''' </summary>
    Private Const CurrencyValue As String = "{0:$######}"
    Private Const CurrencyValueWithZero As String = "{0:$0}"
    Private Const HouseholdSize As String = "HouseholdSize"
    Private Const IncomeInformation As String = "IncomeInformation"

    ''' <summary>
    ''' Text keys for the five adjunctive programs; each one has a matching numeric ID in the
    ''' constants FoodStampsID through OtherID.
    ''' </summary>
    Private Const FoodStamps As String = "FoodStamps"
    Private Const Tanf As String = "Tanf"
    Private Const FDPIR As String = "FDPIR"
    Private Const Medicaid As String = "Medicaid"
    Private Const Other As String = "Other"

    Private Const Hyphen As String = "-"
    Private Const Comma As String = ","
    Private Const Collan As String = ":"
    Private Const Semicolon As String = ";"
    Private Const SemicolonWithSpace As String = " ; "
    Private Const CommaWithSpace As String = " , "
    Private Const HyphenWithSpace As String = " - "
    Private Const Space As String = " "
    Private Const ColonWithSpace As String = ": "
    Private Const SemiColonWithSpaceA As String = "; "

    ''' <summary>
    ''' Bracket characters placed around a proof code when it is written into text.
    ''' </summary>
    Private Const ProofCodeSeperatorStart As String = "["
    Private Const ProofCodeSeperatorEnd As String = "]"

    ''' <summary>
    ''' The Enter key's character code kept as text, so it is compared as a string rather than as a
    ''' number.
    ''' </summary>
    Private Const EnterKey As String = "13"
    ''' <summary>
    ''' Lower and upper bounds for household size, 1 and 20.
    ''' </summary>
    Private Const MinimumHouseHoldSize As Integer = 1
    Private Const MaximumHouseHoldSize As Integer = 20

    ''' <summary>
    ''' Numeric IDs 1 to 5 for the same programs named by the text keys above.
    ''' </summary>
    Private Const FoodStampsID As Integer = 1
    Private Const TanfID As Integer = 2
    Private Const MedicaidID As Integer = 3
    Private Const FDPIRID As Integer = 4
    Private Const OtherID As Integer = 5
    Private Const IndividualAdjunctiveText As String = "Individual Adjunctive Eligibility"
#End Region
#Region "Private Members"
    Private mNodeCollection As System.Windows.Forms.TreeNodeCollection
    ''' <summary>
    ''' Proof lists, one for each adjunctive program, which supply the choices for the proof combo
    ''' boxes.
    ''' </summary>
    Private mFdpirProofs As DictionaryListItems
    Private mFoodStampsProofs As DictionaryListItems
    Private mHousehold As Household
    Private mMember As Member
    Private mHouseholdMembers As HouseHoldMemberItems
    Private mIncomeEligibilityAmount As IncomeEligibilityAmount
    Private mCurrentIncomeContact As IncomeContact
    Private mPreviousIncomeContact As IncomeContact
    Private mMedicaidProofs As DictionaryListItems
    Private mTanfProofs As DictionaryListItems
    Private mOtherAdjunctiveProofs As DictionaryListItems
    ''' <summary>
    ''' These ArrayLists are created when the form is constructed, so they are never Nothing before
    ''' first use.
    ''' </summary>
    Private mFrequencyList As New ArrayList
    Private mDescriptionList As New ArrayList
    Private mAmtPerMonthList As New ArrayList
    Private mHoursPerWeek As New ArrayList
    Private mProofOfIncome As New ArrayList
    Private mLineItemList As New ArrayList
    Private mDuration As New ArrayList
    Private mOrglScreenDate As New ArrayList
    Private mParticipant As WIC.Participant.Participant
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As WIC.Common.ResourceManager
    Private mIncomeItems As IncomeItems
    Private mSortDirection As DataAccess.SortDirection
    Private mSortColumn As String
    Private mIncomeDescription As String
    Private mIncomeTreeView As System.Windows.Forms.TreeView
    ''' <summary>
    ''' Starts True; it is a flag that the form's save logic can turn off.
    ''' </summary>
    Private mSaveData As Boolean = True
    Private mIncomeContacts As IncomeContacts
    Private mIsInvokedFromCGS As Boolean
    Private mMarkedParticipantIneligible As Boolean
    Private mCertStartDate As Date
    Private mIsIncomeChanged As Boolean
    Private mAdjunctiveEligibilty As AdjunctiveEligibility
    ''' <summary>
    ''' Both adjunctive eligibility contacts start as Nothing and must be checked before any member
    ''' is read.
    ''' </summary>
    Private mCurrentAdjEligContact As AdjunctiveEligibilityContact = Nothing
    Private mAdjEligContact As AdjunctiveEligibilityContact = Nothing
    Private mSelectedScreenDate As Date
    Private mSelectedStateWICID As String   'Set this to Any one of the contact's StateWicID before editing or deleting or copying income
    Private mCurrentContactStateWICID As String
    Private mOriginalScreenDate As Date
    ''' <summary>
    ''' Starts False and marks whether entries have been added to the lists for a copy.
    ''' </summary>
    Private mArrayListsAdded4Copy As Boolean = False
    Private lSelectedNodeIndex As Long
    Private mCopiedIncomeItems As IncomeItems
    Private mHouseHoldSize As String
    Private mCopiedIncomeContacts As Boolean = False
    ''' <summary>
    ''' Starts False; the matching IDs go into mInactiveAdjunctiveIds, which is created empty.
    ''' </summary>
    Private mContainsInactiveAdjunctiveItems As Boolean = False
    Private mInactiveAdjunctiveIds As New ArrayList
    ''' <summary>
    ''' Created up front, unlike mCurrentAdjEligContact, so copied adjunctive items always have an
    ''' object to go into.
    ''' </summary>
    Private mCopiedAdjunctiveItems As New AdjunctiveEligibilityContact
    Private mPrevContactIncomeItemExists As Boolean = False
    ''' <summary>
    ''' Created empty at construction, unlike mIncomeItems and mCopiedIncomeItems, which begin as
    ''' Nothing.
    ''' </summary>
    Private mCurrentIncomeItems As New IncomeItems
#End Region
    ''' <summary>
    ''' Flags that start False, one for combo box events and one for grid resizing.
    ''' </summary>
    Private ComboEventFired As Boolean = False
    Private IsGridResize As Boolean = False


    ''' <summary>
    ''' VB runs the field initializers above before this body, so the lists and objects already
    ''' exist when InitializeComponent creates and lays out the controls; no control field may be
    ''' used before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' When called with disposing False, only the base class runs and the designer's container is
    ''' left alone; MyBase.Dispose runs in every case.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The container can be Nothing when the designer added no components to it, so it is
            ' checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
