' Holds one journal entry row to be imported: fund, financial account and natural account numbers,
' an agency id kept as text, and the transaction's date, type, amount and description. A typed
' collection follows. Unlike the other business objects in this group, the constructor does not
' call InitObject and InitObject is empty, so no field mappings are loaded and every field starts
' at its language default. Verify is empty, so this class checks none of these values.
Imports DRALENIA.BPDS
Imports WIC.Common

Public Class ImportJournalEntryListItem
    Inherits BusinessObject

#Region "Private Data Member"

    Private mFundId As Integer
    Private   mFinancialAccountId   As   Integer
    Private mNaturalAccountCode As Integer
    Private   mAgencyId   As   String
    Private   mTransactionDate   As   Date
    Private   mTransactionType   As   String
    Private   mTransactionAmount   As   Decimal
    Private mTransactionDescription As String

#End Region

#Region "Public Property"

    Public Property FundId() As Integer
        Get
            Return mFundId
        End Get
        Set(ByVal Value As Integer)
            mFundId = value
        End Set
    End Property
    
    Public   Property   FinancialAccountId()   As   Integer
            Get
            Return   mFinancialAccountId
        End Get
            Set(value   As   Integer)
                mFinancialAccountId   =   value
            End   Set
        End   Property

    Public Property NaturalAccountCode() As Integer
        Get
            Return mNaturalAccountCode
        End Get
        Set(ByVal Value As Integer)
            mNaturalAccountCode = Value
        End Set
    End Property
    
    Public   Property   AgencyId()   As   String
            Get
                Return   mAgencyId
            End   Get
            Set(value   As   String)
                mAgencyId   =   value
            End   Set
        End   Property
    
    Public   Property   TransactionDate()   As   Date
            Get
                Return   mTransactionDate
            End   Get
            Set(value   As   Date)
                mTransactionDate   =   value
            End   Set
        End   Property
    
    Public   Property   TransactionType()   As   String
            Get
                Return   mTransactionType
            End   Get
            Set(value   As   String)
                mTransactionType   =   value
            End   Set
        End   Property
    
    Public   Property   TransactionAmount()   As   Decimal
            Get
                Return   mTransactionAmount
            End   Get
            Set(value   As   Decimal)
                mTransactionAmount   =   value
            End   Set
        End   Property
    
    Public   Property   TransactionDescription()   As   String
            Get
                Return   mTransactionDescription
            End   Get
            Set(value   As   String)
                mTransactionDescription   =   value
            End   Set
        End   Property

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Without an InitObject call the integers and the amount start at 0, TransactionDate at
    ''' Date.MinValue, and the string properties at Nothing rather than "". Callers must therefore
    ''' check for Nothing before calling string methods on AgencyId, TransactionType or
    ''' TransactionDescription.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region "BusinessObject Overrides Methods"

    ''' <summary>
    ''' Left empty, so FieldMappings and FieldValues are not filled by this class even when
    ''' InitObject is called.
    ''' </summary>
    Protected Overrides Sub InitObject()

    End Sub

    ''' <summary>
    ''' Adds no rules and does not clear BrokenRules.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

''' <summary>
''' The indexer casts the base item to ImportJournalEntryListItem; an item of any other type makes
''' the cast throw.
''' </summary>
Public Class ImportJournalEntryListItems
    Inherits BusinessObjectCollection

    Default Public ReadOnly Property Item(ByVal index As Integer) As ImportJournalEntryListItem
        Get
            Return CType(MyBase.Item(index), ImportJournalEntryListItem)
        End Get

    End Property

End Class
