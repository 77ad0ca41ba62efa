Option Strict On
Option Explicit On
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Global
Imports DataRow = System.Data.DataRow
Imports DRALENIA.BPDS.DataAccess

''' <summary>
'''     This class represents the properties and methods of
'''     the SecondDenialLetterReturned.
''' </summary>
Public Class SecondDenialLetterReturned
    Inherits BusinessObject

#Region " Class Member Declarations   "

    ''' <summary>
    ''' Starts at 0 from InitObject; this class never generates an id itself.
    ''' </summary>
    Private mSecondDenialLetterId As Integer
    Private mVendorId As String
    ''' <summary>
    ''' An unset return date reads as Date.MinValue (1/1/0001), not a null. When sorted ascending,
    ''' such rows come first.
    ''' </summary>
    Private mSecondLetterReturnedDate As Date
    ''' <summary>
    ''' The reason code is free text here; no check against a list of allowed codes is made in this
    ''' class.
    ''' </summary>
    Private mSecondLetterReturnedReasonCode As String
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region " Property Access Methods   "

    ''' <summary>	
    '''     Gets or sets Second Denial Letter Id
    ''' </summary>   
    Public Property SecondDenialLetterId() As Integer

        Get
            Return mSecondDenialLetterId
        End Get
        Set(ByVal Value As Integer)
            mSecondDenialLetterId = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Vendor id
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
    '''     Gets or sets Second Letter Returned Date
    ''' </summary>   
    Public Property SecondLetterReturnedDate() As Date

        Get
            Return mSecondLetterReturnedDate
        End Get
        Set(ByVal Value As Date)
            mSecondLetterReturnedDate = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Second Letter Returned Reason Code
    ''' </summary>   
    Public Property SecondLetterReturnedReasonCode() As String

        Get
            Return mSecondLetterReturnedReasonCode
        End Get
        Set(ByVal Value As String)
            mSecondLetterReturnedReasonCode = Value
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

        ' Order matters: Load receives MyBase.FieldMappings, so the denial-letter mappings must be
        ' in place before it runs.
        MyBase.FieldMappings = WIC.Vendor.Mapping.SecondDenialLetterReturnedMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        'Set object members to default values.
        mSecondDenialLetterId = 0
        ' Strings start as "" rather than Nothing. VB's = still equates the two, so "" checks
        ' cannot tell them apart.
        mVendorId = "" 'Assign the value as needed.
        ' Nothing on a Date gives Date.MinValue; compare against Date.MinValue to detect an unset
        ' date.
        mSecondLetterReturnedDate = Nothing 'Assign the value as needed.
        mSecondLetterReturnedReasonCode = "" 'Assign the value as needed.
        mUpdateRecordCode = "" 'Assign the value as needed.
        mCreateUserId = "" 'Assign the value as needed.
        ' Create and modify dates start at Date.MinValue; no code in this class stamps the current
        ' time.
        mCreateDate = Nothing
        mModifyUserId = "" 'Assign the value as needed.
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
'''     This class represents a collection of SecondDenialLetterReturned objects.
''' </summary>
Public Class SecondDenialLetterReturns
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As SecondDenialLetterReturned
        Get
            ' CType throws InvalidCastException if the stored item is not a
            ' SecondDenialLetterReturned.
            Return CType(MyBase.Item(index), SecondDenialLetterReturned)
        End Get
        Set(ByVal Value As SecondDenialLetterReturned)
            ' No type check beyond the parameter type; Nothing is accepted.
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
