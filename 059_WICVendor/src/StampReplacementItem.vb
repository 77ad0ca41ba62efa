Option Strict On
Option Explicit On
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Global

Imports DRALENIA.BPDS.DataAccess
''' <summary>
'''     This class represents the properties and methods of
'''     the StampReplacementItem.
''' </summary>
Public Class StampReplacementItem
    Inherits BusinessObject

#Region " Class Member Declarations   "

    ''' <summary>
    ''' Starts at 0 from InitObject; no id is generated in this class.
    ''' </summary>
    Private mReplaceStampId As Integer
    ''' <summary>
    ''' None of the four dates is checked against another. For example, DeactivateDate may come
    ''' before IssueDate, and BankTerminationDate before BankEffectiveDate.
    ''' </summary>
    Private mBankTerminationDate As Date
    Private mDeactivateDate As Date
    ''' <summary>
    ''' The field initializers run before the constructor body calls InitObject. InitObject then
    ''' sets the same empty value again, so the strings are "" after construction either way.
    ''' </summary>
    Private mReturnedReasonCode As String = ""
    ''' <summary>
    ''' Nothing in this class requires OldStampNumber and NewStampNumber to differ, or either to be
    ''' non-empty.
    ''' </summary>
    Private mOldStampNumber As String = ""
    Private mIssueDate As Date
    Private mBankEffectiveDate As Date
    Private mNewStampNumber As String = ""
    Private mVendorId As String = ""
    Private mUpdateRecordCode As String = ""
    Private mCreateUserId As String = ""
    Private mCreateDate As Date
    Private mModifyUserId As String = ""
    Private mModifyDate As Date

#End Region

#Region " Property Access Methods   "

    ''' <summary>	
    '''     Gets or sets Replace Stamp Id
    ''' </summary>   
    Public Property ReplaceStampId() As Integer

        Get
            Return mReplaceStampId
        End Get
        Set(ByVal Value As Integer)
            mReplaceStampId = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Bank Termination Date
    ''' </summary>   
    Public Property BankTerminationDate() As Date

        Get
            Return mBankTerminationDate
        End Get
        Set(ByVal Value As Date)
            mBankTerminationDate = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Deactivate Date
    ''' </summary>   
    Public Property DeactivateDate() As Date

        Get
            Return mDeactivateDate
        End Get
        Set(ByVal Value As Date)
            mDeactivateDate = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Returned Reason Code
    ''' </summary>   
    Public Property ReturnedReasonCode() As String

        Get
            Return mReturnedReasonCode
        End Get
        Set(ByVal Value As String)
            mReturnedReasonCode = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Old Stamp Number
    ''' </summary>   
    Public Property OldStampNumber() As String

        Get
            Return mOldStampNumber
        End Get
        Set(ByVal Value As String)
            mOldStampNumber = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Bank Effective Date
    ''' </summary>   
    Public Property BankEffectiveDate() As Date

        Get
            Return mBankEffectiveDate
        End Get
        Set(ByVal Value As Date)
            mBankEffectiveDate = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Issue Date
    ''' </summary>   
    Public Property IssueDate() As Date

        Get
            Return mIssueDate
        End Get
        Set(ByVal Value As Date)
            mIssueDate = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets New Stamp Number
    ''' </summary>   
    Public Property NewStampNumber() As String

        Get
            Return mNewStampNumber
        End Get
        Set(ByVal Value As String)
            mNewStampNumber = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Vendor Id
    ''' </summary>   
    Public Property VendorId() As String

        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Update Record Code
    ''' </summary>   
    Public Property UpdateRecordCode() As String

        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Create User Id
    ''' </summary>   
    Public Property CreateUserId() As String

        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Create Date
    ''' </summary>   
    Public Property CreateDate() As Date

        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Modify User Id
    ''' </summary>   
    Public Property ModifyUserId() As String

        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Modify Date
    ''' </summary>   
    Public Property ModifyDate() As Date

        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set

    End Property

#End Region

#Region " Class initialization Methods"

    ''' <summary>
    '''     Initializes class members to default values.
    ''' </summary>
    ''' <remarks>
    '''     Setup default values for any object members whose default
    '''     value is other than zero or null.
    ''' </remarks>
    Public Sub New()
        'Initialize the object. The InitObject() method 
        ' is declared in this class. Therefore it can be
        ' overridden by child classes.
        InitObject()

    End Sub

    ''' <summary>
    '''     Initializes local members of the class.
    ''' </summary>
    ''' <remarks>
    '''     Object members should be loaded from FieldValues object when
    '''     loaded from a data reader or specific field. Collections should
    '''     be loaded and initialized here.
    ''' </remarks>
    Protected Overrides Sub InitObject()

        ' Assign the mappings before Load, because Load is passed MyBase.FieldMappings. Reversing
        ' the two lines loads against the prior mappings.
        MyBase.FieldMappings = WIC.Vendor.Mapping.StampReplacementItemMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        'Set object members to default values.
        mReplaceStampId = 0
        ' Assigning Nothing to a Date yields Date.MinValue (1/1/0001). Every date here reads that
        ' way until set.
        mBankTerminationDate = Nothing
        mDeactivateDate = Nothing
        ' VB's = treats "" and Nothing alike, so comparing with "" also matches a string later set
        ' to Nothing.
        mReturnedReasonCode = String.Empty
        mOldStampNumber = String.Empty
        mIssueDate = Nothing
        mBankEffectiveDate = Nothing
        mNewStampNumber = String.Empty
        mVendorId = String.Empty
        mUpdateRecordCode = String.Empty
        mCreateUserId = String.Empty
        ' Create and modify stamps start at Date.MinValue; nothing in this class fills them in.
        mCreateDate = Nothing
        mModifyUserId = String.Empty
        mModifyDate = Nothing

    End Sub

#End Region

    ''' <summary>
    '''     Validates the contents of all object fields.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class

''' <summary>
'''     This class represents a collection of StampReplacementItem objects.
''' </summary>
Public Class StampReplacementItems
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As StampReplacementItem
        Get
            ' CType throws InvalidCastException if the item at that index is not a
            ' StampReplacementItem.
            Return CType(MyBase.Item(index), StampReplacementItem)
        End Get
        Set(ByVal Value As StampReplacementItem)
            ' Accepts Nothing; reading that index back then returns Nothing.
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
