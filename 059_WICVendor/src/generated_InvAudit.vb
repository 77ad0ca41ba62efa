' Defines business objects for a vendor inventory audit: a header (InvAudit) and three kinds of
' child rows for counted items, serial numbers and invoice lines, each of which holds the parent's
' number in its own InvAuditID, plus one typed collection for each of the four types. Every
' constructor calls InitObject, which first sets FieldMappings from a per-type mapping class and
' loads FieldValues from them, then gives each private field a default. Every property is a plain
' pass-through to its field with no checks, so any value, including Nothing for a string, is
' stored as given. The collections wrap BusinessObjectCollection and cast on read, so callers can
' index them as coll(i) and get typed results.
Option Strict On
Option Explicit On
Imports DRALENIA.BPDS.CoreUtility
Imports Microsoft.VisualBasic

''' <summary>
''' Header of an inventory audit for one vendor. Entries, serial-number records and invoices point
''' back to it through InvAuditID.
''' </summary>
<Serializable()> _
Public Class InvAudit
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Key of the audit, set to 0 by InitObject until a caller assigns one.
    ''' </summary>
    Private mInvAuditID As Integer
    ''' <summary>
    ''' FirstVisit and UseUPC are held as strings. InitObject starts them at "Y" and "N".
    ''' </summary>
    Private mFirstVisit As String
    Private mUserId As String
    Private mAuditDate As Date
    ''' <summary>
    ''' Deliveries and Deposits are free strings, not numbers, so no arithmetic is done on them
    ''' here.
    ''' </summary>
    Private mDeliveries As String
    Private mDeposits As String
    ''' <summary>
    ''' LastDepositDate is a separate Date, and nothing in this class keeps it in step with the
    ''' Deposits string; each is set on its own.
    ''' </summary>
    Private mLastDepositDate As Date
    ''' <summary>
    ''' The four create and modify fields are stored like any other field. Nothing in this class
    ''' stamps them, so they hold whatever a caller sets.
    ''' </summary>
    Private mCREATEUSERID As String
    Private mCreateDate As Date
    Private mMODIFYUSERID As String
    Private mModifyDate As Date
    ''' <summary>
    ''' EventID is an Integer that starts at 0, with no link to any other field here.
    ''' </summary>
    Private mEventID As Integer
    ''' <summary>
    ''' VendorID is text, so it is compared as a string: "007" and "7" are different values.
    ''' </summary>
    Private mVendorID As String
    ''' <summary>
    ''' CompletedDate and CompletedFollowupID start at DateTime.MinValue and 0 until the audit is
    ''' marked complete.
    ''' </summary>
    Private mCompletedDate As Date
    Private mCompletedFollowupID As Integer
    Private mUseUPC As String

    Public Property InvAuditID() As Integer
        Get
            Return Me.mInvAuditID
        End Get
        Set(ByVal Value As Integer)
            Me.mInvAuditID = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter takes any string, so values other than "Y" and "N", or Nothing, are stored
    ''' unchanged.
    ''' </summary>
    Public Property FirstVisit() As String
        Get
            Return Me.mFirstVisit
        End Get
        Set(ByVal Value As String)
            Me.mFirstVisit = Value
        End Set
    End Property

    Public Property UserId() As String
        Get
            Return Me.mUserId
        End Get
        Set(ByVal Value As String)
            Me.mUserId = Value
        End Set
    End Property

    Public Property AuditDate() As Date
        Get
            Return Me.mAuditDate
        End Get
        Set(ByVal Value As Date)
            Me.mAuditDate = Value
        End Set
    End Property

    Public Property Deliveries() As String
        Get
            Return Me.mDeliveries
        End Get
        Set(ByVal Value As String)
            Me.mDeliveries = Value
        End Set
    End Property

    Public Property Deposits() As String
        Get
            Return Me.mDeposits
        End Get
        Set(ByVal Value As String)
            Me.mDeposits = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns DateTime.MinValue until a deposit date is set, because InitObject assigns Nothing to
    ''' the Date field.
    ''' </summary>
    Public Property LastDepositDate() As Date
        Get
            Return Me.mLastDepositDate
        End Get
        Set(ByVal Value As Date)
            Me.mLastDepositDate = Value
        End Set
    End Property

    Public Property CREATEUSERID() As String
        Get
            Return Me.mCREATEUSERID
        End Get
        Set(ByVal Value As String)
            Me.mCREATEUSERID = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal Value As Date)
            Me.mCreateDate = Value
        End Set
    End Property

    Public Property MODIFYUSERID() As String
        Get
            Return Me.mMODIFYUSERID
        End Get
        Set(ByVal Value As String)
            Me.mMODIFYUSERID = Value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal Value As Date)
            Me.mModifyDate = Value
        End Set
    End Property

    Public Property EventID As Integer
        Get
            Return Me.mEventID
        End Get
        Set(ByVal Value As Integer)
            Me.mEventID = Value
        End Set
    End Property

    Public Property VendorID() As String
        Get
            Return Me.mVendorID
        End Get
        Set(ByVal Value As String)
            Me.mVendorID = Value
        End Set
    End Property


    ''' <summary>
    ''' For an audit that is not complete this reads DateTime.MinValue. A test with = Date.MinValue
    ''' or = Nothing tells that case apart, since both compare equal for a Date.
    ''' </summary>
    Public Property CompletedDate() As Date
        Get
            Return Me.mCompletedDate
        End Get
        Set(ByVal Value As Date)
            Me.mCompletedDate = Value
        End Set
    End Property

    ''' <summary>
    ''' CompletedFollowupID is 0 until it is set, and it can be set without CompletedDate, because
    ''' the two setters are independent.
    ''' </summary>
    Public Property CompletedFollowupID() As Integer
        Get
            Return Me.mCompletedFollowupID
        End Get
        Set(ByVal Value As Integer)
            Me.mCompletedFollowupID = Value
        End Set
    End Property

    ''' <summary>
    ''' Like FirstVisit, the setter accepts any string and does not limit it to "Y" or "N".
    ''' </summary>
    Public Property UseUPC() As String
        Get
            Return Me.mUseUPC
        End Get
        Set(ByVal Value As String)
            Me.mUseUPC = Value
        End Set
    End Property

    ''' <summary>
    ''' MyBase.New runs first, as VB requires, and then InitObject sets the mappings and defaults,
    ''' so each new instance starts from the same state.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub

    ''' <summary>
    ''' The mappings are assigned first because FieldValues.Load is given them.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = Mapping.InvAuditMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)
        ' The key starts at 0, the Integer default, stated explicitly.
        Me.mInvAuditID = 0
        ' A new audit defaults to a first visit, with UseUPC set to "N".
        Me.mFirstVisit = "Y"
        ' Strings start as "" rather than Nothing, so reading Length or calling Trim on a fresh
        ' object does not throw.
        Me.mUserId = ""
        ' Every Date set to Nothing here is DateTime.MinValue.
        Me.mAuditDate = Nothing
        Me.mDeliveries = ""
        Me.mDeposits = ""
        Me.mLastDepositDate = Nothing
        Me.mCREATEUSERID = ""
        Me.mCreateDate = Nothing
        Me.mMODIFYUSERID = ""
        Me.mModifyDate = Nothing
        ' VendorID starts empty and has to be set before the audit names a vendor.
        Me.mVendorID = ""
        ' EventID starts at 0, and so do CompletedFollowupID and InvAuditID.
        Me.mEventID = 0
        Me.mCompletedDate = Nothing
        Me.mCompletedFollowupID = 0
        Me.mUseUPC = "N"
    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class

''' <summary>
''' Typed collection of InvAuditEntry. The getter casts, so an element of another type throws
''' InvalidCastException.
''' </summary>
Public Class InvAuditEntries
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Being Default, this lets callers write entries(i). Option Strict forbids implicit narrowing,
    ''' so the getter needs the explicit CType from the base Item, which is not typed as
    ''' InvAuditEntry.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As InvAuditEntry
        Get
            Return CType(MyBase.Item(index), InvAuditEntry)
        End Get
        Set(ByVal Value As InvAuditEntry)
            ' The typed parameter means only an InvAuditEntry or Nothing can be stored through
            ' this setter, and it goes to the base unchanged.
            MyBase.Item(index) = Value
        End Set
    End Property

End Class

''' <summary>
''' One counted item line of an audit. It is tied to its audit by InvAuditID and to the item by
''' DistributionItemID and UPCCode. Shelf and storage counts are kept apart.
''' </summary>
<Serializable()> _
Public Class InvAuditEntry
    Inherits DRALENIA.BPDS.BusinessObject

    Private mInvAuditEntryID As Integer
    Private mInvAuditID As Integer
    ''' <summary>
    ''' DistributionItemID and UPCCode both name the item, and nothing here checks that they agree.
    ''' </summary>
    Private mDistributionItemID As Integer
    Private mUPCCode As String
    ''' <summary>
    ''' Price is a Decimal, so cent amounts stay exact with no binary rounding.
    ''' </summary>
    Private mPrice As Decimal
    ''' <summary>
    ''' Shelf and storage counts are Integers with no range check, so a negative count is stored
    ''' unchanged.
    ''' </summary>
    Private mShelfCnt As Integer
    Private mStorageCnt As Integer
    Private mCREATEUSERID As String
    Private mCreateDate As Date
    Private mMODIFYUSERID As String
    Private mModifyDate As Date

    Public Property InvAuditEntryID() As Integer
        Get
            Return Me.mInvAuditEntryID
        End Get
        Set(ByVal Value As Integer)
            Me.mInvAuditEntryID = Value
        End Set
    End Property

    Public Property InvAuditID() As Integer
        Get
            Return Me.mInvAuditID
        End Get
        Set(ByVal Value As Integer)
            Me.mInvAuditID = Value
        End Set
    End Property

    Public Property DistributionItemID() As Integer
        Get
            Return Me.mDistributionItemID
        End Get
        Set(ByVal Value As Integer)
            Me.mDistributionItemID = Value
        End Set
    End Property

    Public Property UPCCode() As String
        Get
            Return Me.mUPCCode
        End Get
        Set(ByVal Value As String)
            Me.mUPCCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Price starts at 0D from InitObject. The setter stores any Decimal, negative values included.
    ''' </summary>
    Public Property Price() As Decimal
        Get
            Return Me.mPrice
        End Get
        Set(ByVal Value As Decimal)
            Me.mPrice = Value
        End Set
    End Property

    ''' <summary>
    ''' The class stores no total of the two counts. A caller that wants one adds them: a ShelfCnt
    ''' of 4 and a StorageCnt of 6 give 10, and 10 × a Price of 2.50D gives 25.00D, exact in
    ''' Decimal.
    ''' </summary>
    Public Property ShelfCnt() As Integer
        Get
            Return Me.mShelfCnt
        End Get
        Set(ByVal Value As Integer)
            Me.mShelfCnt = Value
        End Set
    End Property

    Public Property StorageCnt() As Integer
        Get
            Return Me.mStorageCnt
        End Get
        Set(ByVal Value As Integer)
            Me.mStorageCnt = Value
        End Set
    End Property

    Public Property CREATEUSERID() As String
        Get
            Return Me.mCREATEUSERID
        End Get
        Set(ByVal Value As String)
            Me.mCREATEUSERID = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal Value As Date)
            Me.mCreateDate = Value
        End Set
    End Property

    Public Property MODIFYUSERID() As String
        Get
            Return Me.mMODIFYUSERID
        End Get
        Set(ByVal Value As String)
            Me.mMODIFYUSERID = Value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal Value As Date)
            Me.mModifyDate = Value
        End Set
    End Property


    ''' <summary>
    ''' As in InvAudit, the base constructor runs before InitObject sets the mappings and defaults
    ''' for this type.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' This entry uses its own mapping class, InvAuditEntryMapping, so FieldValues is loaded
        ' with the entry's field list and not the header's.
        Me.FieldMappings = Mapping.InvAuditEntryMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)
        ' The assignments are independent of each other. Only the mapping setup above them must
        ' come first.
        Me.mInvAuditEntryID = 0
        Me.mInvAuditID = 0
        Me.mDistributionItemID = 0
        ' New Decimal is the zero value 0D, the same as Decimal's default.
        Me.mPrice = New Decimal
        Me.mShelfCnt = 0
        Me.mStorageCnt = 0
        Me.mCREATEUSERID = ""
        ' CreateDate and ModifyDate start at DateTime.MinValue and keep it until a caller sets
        ' them.
        Me.mCreateDate = Nothing
        Me.mMODIFYUSERID = ""
        Me.mModifyDate = Nothing
        Me.mUPCCode = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class

''' <summary>
''' One serial-number record of an audit, linked by InvAuditID. RecType is a plain integer with no
''' checks here.
''' </summary>
<Serializable()> _
Public Class InvAuditFI
    Inherits DRALENIA.BPDS.BusinessObject

    Private mInvAuditFIID As Integer
    Private mInvAuditID As Integer
    ''' <summary>
    ''' SerialNo is text, so leading zeros and letters are kept as entered: "00A12" stays five
    ''' characters.
    ''' </summary>
    Private mSerialNo As String
    ''' <summary>
    ''' Starts at 0 from InitObject, and the setter stores any Integer.
    ''' </summary>
    Private mRecType As Integer
    Private mCREATEUSERID As String
    Private mCreateDate As Date
    Private mMODIFYUSERID As String
    Private mModifyDate As Date

    Public Property InvAuditFIID() As Integer
        Get
            Return Me.mInvAuditFIID
        End Get
        Set(ByVal Value As Integer)
            Me.mInvAuditFIID = Value
        End Set
    End Property

    Public Property InvAuditID() As Integer
        Get
            Return Me.mInvAuditID
        End Get
        Set(ByVal Value As Integer)
            Me.mInvAuditID = Value
        End Set
    End Property

    Public Property SerialNo() As String
        Get
            Return Me.mSerialNo
        End Get
        Set(ByVal Value As String)
            Me.mSerialNo = Value
        End Set
    End Property

    Public Property RecType() As Integer
        Get
            Return Me.mRecType
        End Get
        Set(ByVal Value As Integer)
            Me.mRecType = Value
        End Set
    End Property

    Public Property CREATEUSERID() As String
        Get
            Return Me.mCREATEUSERID
        End Get
        Set(ByVal Value As String)
            Me.mCREATEUSERID = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal Value As Date)
            Me.mCreateDate = Value
        End Set
    End Property

    Public Property MODIFYUSERID() As String
        Get
            Return Me.mMODIFYUSERID
        End Get
        Set(ByVal Value As String)
            Me.mMODIFYUSERID = Value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal Value As Date)
            Me.mModifyDate = Value
        End Set
    End Property


    ''' <summary>
    ''' The constructor runs MyBase.New and then InitObject, as the other types in this file do.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings are assigned before FieldValues.Load, which is given them.
        Me.FieldMappings = Mapping.InvAuditFIMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)
        Me.mInvAuditFIID = 0
        Me.mInvAuditID = 0
        ' SerialNo starts as "" and not Nothing, so string methods can be called on a fresh
        ' record.
        Me.mSerialNo = ""
        Me.mRecType = 0
        Me.mCREATEUSERID = ""
        Me.mCreateDate = Nothing
        Me.mMODIFYUSERID = ""
        Me.mModifyDate = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class

''' <summary>
''' Typed collection of InvAuditFI. The getter casts, so an element of another type throws
''' InvalidCastException.
''' </summary>
Public Class InvAuditFis
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' The default indexer gives fis(i) typed as InvAuditFI. The CType is needed under Option
    ''' Strict, and the setter passes its typed value to the base unchanged.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As InvAuditFI
        Get
            Return CType(MyBase.Item(index), InvAuditFI)
        End Get
        Set(ByVal Value As InvAuditFI)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class


''' <summary>
''' One invoice line found during an audit. It holds the item, wholesaler, quantity, unit price and
''' received date. No line total is stored.
''' </summary>
<Serializable()> _
Public Class InvAuditInvoice
    Inherits DRALENIA.BPDS.BusinessObject

    Private mInvAuditInvoiceID As Integer
    Private mInvAuditID As Integer
    ''' <summary>
    ''' Like an entry, an invoice line names its item by both DistributionItemID and UPCCode, with
    ''' no check that they agree.
    ''' </summary>
    Private mDistributionItemID As Integer
    Private mUPCCode As String
    ''' <summary>
    ''' Wholesaler is free text with no lookup or validation here.
    ''' </summary>
    Private mWholesaler As String
    ''' <summary>
    ''' QtyReceived is an Integer, so a fractional quantity cannot be held, and a negative one is
    ''' stored unchanged.
    ''' </summary>
    Private mQtyReceived As Integer
    ''' <summary>
    ''' UnitPrice is a Decimal, so it is exact to the cent.
    ''' </summary>
    Private mUnitPrice As Decimal
    Private mComments As String
    Private mDateReceived As Date
    Private mCREATEUSERID As String
    Private mCreateDate As Date
    Private mMODIFYUSERID As String
    Private mModifyDate As Date

    Public Property InvAuditInvoiceID() As Integer
        Get
            Return Me.mInvAuditInvoiceID
        End Get
        Set(ByVal Value As Integer)
            Me.mInvAuditInvoiceID = Value
        End Set
    End Property

    Public Property InvAuditID() As Integer
        Get
            Return Me.mInvAuditID
        End Get
        Set(ByVal Value As Integer)
            Me.mInvAuditID = Value
        End Set
    End Property

    Public Property DistributionItemID() As Integer
        Get
            Return Me.mDistributionItemID
        End Get
        Set(ByVal Value As Integer)
            Me.mDistributionItemID = Value
        End Set
    End Property

    Public Property UPCCode() As String
        Get
            Return Me.mUPCCode
        End Get
        Set(ByVal Value As String)
            Me.mUPCCode = Value
        End Set
    End Property

    Public Property Wholesaler() As String
        Get
            Return Me.mWholesaler
        End Get
        Set(ByVal Value As String)
            Me.mWholesaler = Value
        End Set
    End Property

    ''' <summary>
    ''' A caller that needs the line total multiplies QtyReceived by UnitPrice. The Integer widens
    ''' to Decimal, so 3 × 1.25D gives 3.75D exactly.
    ''' </summary>
    Public Property QtyReceived() As Integer
        Get
            Return Me.mQtyReceived
        End Get
        Set(ByVal Value As Integer)
            Me.mQtyReceived = Value
        End Set
    End Property

    Public Property UnitPrice() As Decimal
        Get
            Return Me.mUnitPrice
        End Get
        Set(ByVal Value As Decimal)
            Me.mUnitPrice = Value
        End Set
    End Property

    ''' <summary>
    ''' Comments starts as "" and takes any text, Nothing included.
    ''' </summary>
    Public Property Comments() As String
        Get
            Return Me.mComments
        End Get
        Set(ByVal Value As String)
            Me.mComments = Value
        End Set
    End Property

    ''' <summary>
    ''' DateReceived is independent of CreateDate: one holds the receipt of the goods, the other
    ''' whatever a caller stamps on the record.
    ''' </summary>
    Public Property DateReceived() As Date
        Get
            Return Me.mDateReceived
        End Get
        Set(ByVal Value As Date)
            Me.mDateReceived = Value
        End Set
    End Property

    Public Property CREATEUSERID() As String
        Get
            Return Me.mCREATEUSERID
        End Get
        Set(ByVal Value As String)
            Me.mCREATEUSERID = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal Value As Date)
            Me.mCreateDate = Value
        End Set
    End Property

    Public Property MODIFYUSERID() As String
        Get
            Return Me.mMODIFYUSERID
        End Get
        Set(ByVal Value As String)
            Me.mMODIFYUSERID = Value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal Value As Date)
            Me.mModifyDate = Value
        End Set
    End Property


    ''' <summary>
    ''' The constructor calls MyBase.New and then InitObject, so a new invoice line starts with zero
    ''' quantity and price.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings are assigned before FieldValues.Load, which is given them.
        Me.FieldMappings = Mapping.InvAuditInvoiceMapping.GetMappings()
        ' FieldValues is loaded from the invoice's own mappings, which are set on the line above.
        Me.FieldValues.Load(Me.FieldMappings)
        Me.mInvAuditInvoiceID = 0
        Me.mInvAuditID = 0
        Me.mDistributionItemID = 0
        Me.mUPCCode = ""
        Me.mWholesaler = ""
        Me.mQtyReceived = 0
        ' UnitPrice starts at 0D, so QtyReceived × UnitPrice is 0D on a fresh line.
        Me.mUnitPrice = New Decimal
        Me.mComments = ""
        ' DateReceived starts at DateTime.MinValue until it is set.
        Me.mDateReceived = Nothing
        Me.mCREATEUSERID = ""
        Me.mCreateDate = Nothing
        Me.mMODIFYUSERID = ""
        Me.mModifyDate = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class

''' <summary>
''' Typed collection of InvAuditInvoice, which casts each element it reads.
''' </summary>
Public Class InvAuditInvoices
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Being Default, this lets callers write invoices(i). The getter casts under Option Strict,
    ''' and the setter accepts only an InvAuditInvoice or Nothing.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As InvAuditInvoice
        Get
            Return CType(MyBase.Item(index), InvAuditInvoice)
        End Get
        Set(ByVal Value As InvAuditInvoice)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class

''' <summary>
''' Typed collection of InvAudit headers, which casts each element it reads.
''' </summary>
Public Class InvAudits
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' The default indexer returns InvAudit through an explicit CType, as Option Strict requires,
    ''' and the typed setter limits what can be stored through it to InvAudit or Nothing.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As InvAudit
        Get
            Return CType(MyBase.Item(index), InvAudit)
        End Get
        Set(ByVal Value As InvAudit)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
