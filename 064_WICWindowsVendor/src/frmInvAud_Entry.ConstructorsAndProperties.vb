' Holds the state, constructors and properties of the inventory audit entry form: lookups of food
' distribution items by description, numeric ID and UPC, the original ID and UPC lists, and the
' starting values kept to detect edits. The constructors fix the audit kind, which sets the record
' type, the window title and the vendor header labels. After construction, a caller hands in the
' lookup dictionaries, acceptable and initial-inventory lists, date limits and audit objects
' through properties. Most setters store the caller's reference, so the form and caller share one
' collection rather than a copy.
Imports System.Collections.Generic
Imports System.Linq
Imports System.Windows.Forms
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.Misc
Imports System.Math
Imports System.Runtime.InteropServices.Marshal
Imports OpenNETCF.Desktop.Communication
Imports System.IO.Ports
Imports Wic.Vendor
Imports Wic.FoodInstruments
Imports WIC.Windows.Common


Partial Public Class frmInvAud_Entry
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Controls "
    ''' <summary>
    ''' The valid range of this audit-date calendar is set by the MaxDate and MinDate properties
    ''' below.
    ''' </summary>
    Friend WithEvents uccDateOfAudit As New WIC.Windows.Common.CalendarControl
    Friend WithEvents uccLastDepositDate As New WIC.Windows.Common.CalendarControl
#End Region

#Region " Member Variables "
    Private mAuditNumber As Integer = -1
    ''' <summary>
    ''' The three lookups share the FoodDistributionItem type but use different keys; the ID and UPC
    ''' ones can be swapped wholesale through DicFDIByID and DicFDIByUPC.
    ''' </summary>
    Private mdicFDIsByDesc As New Dictionary(Of String, FoodDistributionItem)
    Private mdicFDIsByID As New Dictionary(Of Long, FoodDistributionItem)
    Private mDicFDIByUPC As New Dictionary(Of String, FoodDistributionItem)
    ''' <summary>
    ''' Integer IDs and UPC strings, published through DicFDIsOriginal and DicUPCsOriginal, which
    ''' return and replace these same list objects.
    ''' </summary>
    Private mdicFDIsOriginal As New List(Of Integer)
    Private mdicUPCsOriginal As New List(Of String)
    Private mdicUPCs As New Dictionary(Of String, UPC)

    Private mResourceManager As New WIC.Common.ResourceManager
    Private mListOfFDIDropDownValues As New List(Of String)
    Private mListOfUPCDropDownValues As New List(Of String)
    ''' <summary>
    ''' Record type is 1 for a first audit and 2 otherwise; both constructors assign it.
    ''' </summary>
    Private mRecType As Integer = 1
    ''' <summary>
    ''' Declared WithEvents so a method elsewhere in the class can handle its Tick with a Handles
    ''' clause.
    ''' </summary>
    Private WithEvents mTimer As New System.Windows.Forms.Timer
    Private mByUPC As Boolean = False
    Private mVendorName As String = ""
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Friend HelpProvider1 As New System.Windows.Forms.HelpProvider
    Private mValidated As Boolean = False
    ''' <summary>
    ''' Only the MinDate setter changes this, keeping it equal to the date part of the lower
    ''' calendar limit.
    ''' </summary>
    Private mInvAudit1Date As Date = Date.MinValue
    Private mChangesOccurred As Boolean = False
    ' Attributes to determine if a change occurred. 
    Private mInitVisitingStaffmember As String = String.Empty
    Private mInitAuditDate As Date = Date.MinValue
    Private mInitDeliverySchedule As String = String.Empty
    Private mInitDepositFrequency As String = String.Empty
    Private mInitLastDepositDate As Date = Date.MinValue
    Private mInitRedeemedCount As Integer = 0
    Private mInitItemsCount As Integer = 0
    Private mCurrentCellValue As String = String.Empty
    Private mSaveClicked As Boolean = False
    Private mValidatingRowIndex As Short = 0
    ''' <summary>
    ''' Both start as empty collections, so the FDIs and UPCs getters return Nothing only if a
    ''' caller assigns Nothing.
    ''' </summary>
    Private mFDIs As Wic.FoodInstruments.FooddistributionItems = New Wic.FoodInstruments.FooddistributionItems()
    Private mUPCs As Wic.FoodInstruments.UPCs = New Wic.FoodInstruments.UPCs()
    Private mdicNotCurrentlyInAudit As List(Of String) = New List(Of String)
    Private mLastValidateFail As Boolean = False
    Private mLastValidateRow As Integer = 0
    Private mRedeemedError As String = String.Empty
    Private mDuplicateFI As Boolean = False
    Private mListOfFDIDropDownNew As New List(Of String)
    Private NumbersAllowed As String = ""
#End Region

#Region " Constructors "

    ''' <summary>
    ''' Need this constuctor for the InBound Mailbox
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.FirstAudit = True
        ' The parameterless constructor always opens as a first audit with record type 1, but it
        ' leaves the title and vendor labels unset.
        Me.mRecType = 1
    End Sub


    ''' <summary>
    ''' vendorInfo and its Vendor are read directly, so either being Nothing raises an exception;
    ''' vendorInfo is not stored in VendorInfo.
    ''' </summary>
    Public Sub New(ByVal vendorInfo As WIC.Vendor.VendorInfo, ByVal bFirstAudit As Boolean, ByRef thisOccurence As WIC.Vendor.Occurence)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.FirstAudit = bFirstAudit

        ' For example, bFirstAudit True gives record type 1 titled "Initial Inventory", and False
        ' gives type 2 titled "Final Inventory".
        If Me.FirstAudit Then
            Me.mRecType = 1
            Me.Text = "Initial Inventory"
        Else
            Me.mRecType = 2
            Me.Text = "Final Inventory"
        End If

        Me.lblVendorText.Text = vendorInfo.Vendor.TradeName
        Me.lblStampNumberText.Text = vendorInfo.Vendor.StampNumber
        Me.lblVendorIDText.Text = vendorInfo.Vendor.VendorId
        ' Although thisOccurence is ByRef, only the reference is stored; the constructor never
        ' reassigns the caller's variable.
        Me.ThisOccurence = thisOccurence
    End Sub

#End Region

#Region " Properties "


    Public Property CurrentVisitingStaffMember() As WIC.Security.UserProfile
        Get
            Return Me.mCurrentVisitingStaffMember
        End Get
        Set(ByVal Value As WIC.Security.UserProfile)
            Me.mCurrentVisitingStaffMember = Value
        End Set
    End Property

    Public Property ByUPC() As Boolean
        Get
            Return Me.mByUPC
        End Get
        Set(ByVal Value As Boolean)
            Me.mByUPC = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the live list, so a caller that adds to it changes the form's copy too.
    ''' </summary>
    Public Property DicFDIsOriginal() As List(Of Integer)
        Get
            Return Me.mdicFDIsOriginal
        End Get
        Set(ByVal value As List(Of Integer))
            Me.mdicFDIsOriginal = value
        End Set
    End Property

    Public Property DicUPCsOriginal() As List(Of String)
        Get
            Return Me.mdicUPCsOriginal
        End Get
        Set(ByVal value As List(Of String))
            Me.mdicUPCsOriginal = value
        End Set
    End Property

    Public Property InvAuditEntries1() As WIC.Vendor.InvAuditEntries
        Get
            Return Me.mInvAuditEntries1
        End Get
        Set(ByVal Value As WIC.Vendor.InvAuditEntries)
            Me.mInvAuditEntries1 = Value
        End Set
    End Property


    ''' <summary>
    ''' Each write-only setter swaps in the caller's object, Nothing included, with no validation or
    ''' merge.
    ''' </summary>
    Public WriteOnly Property DicFDIByUPC() As Dictionary(Of String, FoodDistributionItem)
        Set(ByVal value As Dictionary(Of String, FoodDistributionItem))
            Me.mDicFDIByUPC = value
        End Set
    End Property

    Public WriteOnly Property DicFDIByID() As Dictionary(Of Long, FoodDistributionItem)
        Set(ByVal value As Dictionary(Of Long, FoodDistributionItem))
            Me.mdicFDIsByID = value
        End Set
    End Property

    Public WriteOnly Property DicUPCByUPC() As Dictionary(Of String, UPC)
        Set(ByVal value As Dictionary(Of String, UPC))
            Me.mdicUPCs = value
        End Set
    End Property

    ''' <summary>
    ''' The acceptable and initial-inventory setters come in pairs, one keyed by UPC string and one
    ''' by numeric ID.
    ''' </summary>
    Public WriteOnly Property ListOfAcceptableUPC() As List(Of String)
        Set(ByVal Value As List(Of String))
            Me.mListOfAcceptableUPC = Value
        End Set
    End Property


    Public WriteOnly Property ListOfAcceptableID() As List(Of Long)
        Set(ByVal Value As List(Of Long))
            Me.mListOfAcceptableID = Value
        End Set
    End Property


    Public WriteOnly Property ListOfInitialInventoryUPC() As List(Of String)
        Set(ByVal Value As List(Of String))
            Me.mListOfInitialUPC = Value
        End Set
    End Property


    Public WriteOnly Property ListOfInitialInventoryID() As List(Of Long)
        Set(ByVal Value As List(Of Long))
            Me.mListOfInitialID = Value
        End Set
    End Property
    Public Property DicNotCurrentlyInAudit() As List(Of String)
        Get
            Return Me.mdicNotCurrentlyInAudit
        End Get
        Set(ByVal Value As List(Of String))
            Me.mdicNotCurrentlyInAudit = Value
        End Set
    End Property

    ''' <summary>
    ''' The round trip through ToShortDateString and CDate drops the time, so a value at 3:45 PM
    ''' becomes midnight of that day; it relies on the current culture parsing its own short date.
    ''' </summary>
    Public WriteOnly Property MaxDate() As Date
        Set(ByVal Value As Date)
            Me.uccDateOfAudit.CalendarInfo.MaxDate = CDate(Value.ToShortDateString)
        End Set
    End Property

    ''' <summary>
    ''' Setting MinDate also records the first audit date, so both the lower calendar limit and
    ''' mInvAudit1Date come from this one call.
    ''' </summary>
    Public WriteOnly Property MinDate() As Date
        Set(ByVal Value As Date)
            Me.uccDateOfAudit.CalendarInfo.MinDate = CDate(Value.ToShortDateString)
            Me.mInvAudit1Date = CDate(Value.ToShortDateString)
        End Set
    End Property
    Public WriteOnly Property PrimaryInvAuditID() As Integer
        Set(ByVal Value As Integer)
            Me.mPrimaryInvAuditID = Value
        End Set
    End Property

    ''' <summary>
    ''' AuditEntries and InvAuditEntries1 are backed by separate fields, so setting one does not
    ''' affect the other.
    ''' </summary>
    Public Property AuditEntries() As WIC.Vendor.InvAuditEntries
        Get
            Return Me.mInvAuditEntries
        End Get
        Set(ByVal Value As WIC.Vendor.InvAuditEntries)
            Me.mInvAuditEntries = Value
        End Set
    End Property

    Public Property Audit() As WIC.Vendor.InvAudit
        Get
            Return Me.mAudit
        End Get
        Set(ByVal Value As WIC.Vendor.InvAudit)
            Me.mAudit = Value
        End Set
    End Property

    Public Property VendorInfo() As WIC.Vendor.VendorInfo
        Get
            Return Me.mVendorInfo
        End Get
        Set(ByVal Value As WIC.Vendor.VendorInfo)
            Me.mVendorInfo = Value
        End Set
    End Property


    ''' <summary>
    ''' FormMode only stores the mode value; the setter takes no other action.
    ''' </summary>
    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return Me.mFormMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            Me.mFormMode = Value
        End Set
    End Property

    ''' <summary>
    ''' ThisOccurence is also assigned by the vendor constructor, so a later set replaces that
    ''' occurrence.
    ''' </summary>
    Public Property ThisOccurence() As WIC.Vendor.Occurence
        Get
            Return Me.mParentOccurence
        End Get
        Set(ByVal Value As WIC.Vendor.Occurence)
            Me.mParentOccurence = Value
        End Set
    End Property


    Public Property FDIs() As Wic.FoodInstruments.FooddistributionItems
        Get
            Return Me.mFDIs
        End Get
        Set(ByVal Value As Wic.FoodInstruments.FooddistributionItems)
            Me.mFDIs = Value
        End Set
    End Property

    Public Property UPCs() As Wic.FoodInstruments.UPCs
        Get
            Return Me.mUPCs
        End Get
        Set(ByVal Value As Wic.FoodInstruments.UPCs)
            Me.mUPCs = Value
        End Set
    End Property

    ''' <summary>
    ''' Stage can be written but not read back through this property.
    ''' </summary>
    Public WriteOnly Property Stage() As Integer
        Set(ByVal Value As Integer)
            Me.mStage = Value
        End Set
    End Property
#End Region

End Class
