' Holds one rebate account transaction as a business object: invoice, supplier, type code, date,
' amount, balance, remarks, reference and audit fields, most of them stored in a private field
' behind a plain property. The constructor runs InitObject, which installs the
' RebateAccountTransactionMapping field mappings, loads FieldValues from them and resets the
' fields to zero, empty or their type default. The type description is not stored but looked up
' from the dictionary each time it is read.
Imports DRALENIA.BPDS.Base
Imports WIC.LocalCache

Public Class RebateAccountTransaction
Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Instance Variables "
Private mAccountTransactionId As Integer
Private mInvoiceId As Integer
Private mSupplierId As Integer
Private mTransactionTypeCode As String
Private mTransactionTypeDescription As String
Private mTransactionDate As Date
Private mTransactionAmount As Decimal
Private mBalance As Decimal
Private mRemarks As String
Private mPrintedInvoiceId As Decimal
Private mTransactionReference As String
Private mCreateUserId As String
Private mCreateDate As Date
Private mModifyUserId As String
Private mModifyDate As Date
#End Region

#Region " Public Properties "

Public Property AccountTransactionId() As Integer
    Get
        Return mAccountTransactionId
    End Get
    Set(ByVal Value As Integer)
        mAccountTransactionId = Value
    End Set
End Property
Public Property InvoiceId() As Integer
    Get
        Return mInvoiceId
    End Get
    Set(ByVal Value As Integer)
        mInvoiceId = Value
    End Set
End Property
Public Property SupplierId() As Integer
    Get
        Return mSupplierId
    End Get
    Set(ByVal Value As Integer)
        mSupplierId = Value
    End Set
End Property
Public Property TransactionTypeCode() As String
    Get
        Return mTransactionTypeCode
    End Get
    Set(ByVal Value As String)
        mTransactionTypeCode = Value
    End Set
End Property
''' <summary>
''' The description is looked up from the current code on each get, so it follows
''' TransactionTypeCode as soon as that changes; an empty code is passed to the lookup as it is.
''' </summary>
Public ReadOnly Property TransactionTypeDescription() As String
    Get
        Dim mTransactionType As String
        mTransactionType = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.Rebate_Account_Transaction_Code, mTransactionTypeCode, False)

        Return mTransactionType

    End Get
End Property
Public Property TransactionDate() As Date
    Get
        Return mTransactionDate
    End Get
    Set(ByVal Value As Date)
        mTransactionDate = Value
    End Set
End Property
Public Property TransactionAmount() As Decimal
    Get
        Return mTransactionAmount
    End Get
    Set(ByVal Value As Decimal)
        mTransactionAmount = Value

    End Set
End Property
Public Property Balance() As Decimal
    Get
        Return mBalance
    End Get
    Set(ByVal Value As Decimal)
        mBalance = Value

    End Set
End Property
Public Property Remarks() As String
    Get
        Return mRemarks
    End Get
    Set(ByVal Value As String)
        mRemarks = Value

    End Set
End Property
Public Property PrintedInvoiceId() As Integer
    Get
        Return mPrintedInvoiceId
    End Get
    Set(ByVal Value As Integer)
        mPrintedInvoiceId = Value

    End Set
End Property

Public Property TransactionReference() As String
    Get
        Return mTransactionReference
    End Get
    Set(ByVal Value As String)
        mTransactionReference = Value

    End Set
End Property
Public Property CreateUserId() As String
    Get
        Return mCreateUserId
    End Get
    Set(ByVal Value As String)
        mCreateUserId = Value
    End Set
End Property
Public Property CreateDate() As Date
    Get
        Return mCreateDate
    End Get
    Set(ByVal Value As Date)
        mCreateDate = Value
    End Set
End Property
Public Property ModifyUserId() As String
    Get
        Return mModifyUserId
    End Get
    Set(ByVal Value As String)
        mModifyUserId = Value
    End Set
End Property
Public Property ModifyDate() As Date
    Get
        Return mModifyDate
    End Get
    Set(ByVal Value As Date)
        mModifyDate = Value
    End Set
End Property

#End Region

#Region " Constructor "
''' <summary>
''' The mappings must be in place before the object is used, so the constructor does the
''' initialisation itself.
''' </summary>
Public Sub New()
    InitObject()
End Sub
#End Region

#Region " Methods "

Protected Overrides Sub InitObject()
    ' FieldValues.Load reads FieldMappings, so the mappings must be assigned first; swapping these
    ' two lines would run the load before the mappings are set.
    MyBase.FieldMappings = WIC.FinancialManagement.Mapping.RebateAccountTransactionMapping.GetMappings()
    FieldValues.Load(FieldMappings)
    mAccountTransactionId = 0
    mInvoiceId = 0
    mSupplierId = 0
    mTransactionTypeCode = ""
    mTransactionTypeDescription = ""
    ' Assigning Nothing gives Date.MinValue for the dates and 0 for the Decimal amount and
    ' balance.
    mTransactionDate = Nothing
    mTransactionAmount = Nothing
    mBalance = Nothing
    mRemarks = ""
    mPrintedInvoiceId = Nothing
    mTransactionReference = ""
    mCreateUserId = ""
    mCreateDate = Nothing
    mModifyUserId = ""
    mModifyDate = Nothing
End Sub

''' <summary>
''' No checks are made here, so Verify adds nothing to BrokenRules for a transaction.
''' </summary>
Public Overrides Sub Verify()


End Sub

#End Region

End Class
