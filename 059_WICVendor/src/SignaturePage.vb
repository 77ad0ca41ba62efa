Option Strict On
Option Explicit On
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Global
Imports DataRow = System.Data.DataRow
Imports DRALENIA.BPDS.DataAccess

''' <summary>
'''     This class represents the properties and methods of the 
'''     the SignaturePage.
''' </summary>
Public Class SignaturePage
    Inherits BusinessObject

#Region " Class Member Declarations   "

    ''' <summary>
    ''' Starts at 0 from InitObject; nothing here assigns the id.
    ''' </summary>
    Private mSignaturePageId As Integer
    Private mVendorId As String
    ''' <summary>
    ''' Field and property are both spelled ReturendDate; rename them together if either changes.
    ''' </summary>
    Private mReturendDate As Date
    Private mContractSentDate As Date
    Private mCreateUserId As String
    ''' <summary>
    ''' Date also carries time of day. An unset stamp reads as Date.MinValue.
    ''' </summary>
    Private mCreateDTTM As Date
    Private mModifyUserId As String
    Private mModifyDTTM As Date
    ''' <summary>
    ''' Declared inside the member region rather than with the other properties, but InitObject
    ''' resets it along with the rest.
    ''' </summary>
    Private mContractInitDate As Date

    ''' <summary>	
    '''     Gets or sets Contract Init Date
    ''' </summary>   
    Public Property ContractInitDate() As Date
        Get
            Return mContractInitDate
        End Get
        Set(ByVal Value As Date)
            mContractInitDate = Value
        End Set
    End Property

#End Region

#Region " Property Access Methods   "

    ''' <summary>	
    '''     Gets or sets Signature Page Id
    ''' </summary>   
    Public Property SignaturePageId() As Integer

        Get
            Return mSignaturePageId
        End Get
        Set(ByVal Value As Integer)
            mSignaturePageId = Value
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
    '''     Gets or sets Returned Date
    ''' </summary>   
    Public Property ReturendDate() As Date

        Get
            Return mReturendDate
        End Get
        Set(ByVal Value As Date)
            mReturendDate = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Contract Sent Date
    ''' </summary>   
    Public Property ContractSentDate() As Date

        Get
            Return mContractSentDate
        End Get
        Set(ByVal Value As Date)
            mContractSentDate = Value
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
    '''     Gets or sets Create DTTM
    ''' </summary>   
    Public Property CreateDTTM() As Date

        Get
            Return mCreateDTTM
        End Get
        Set(ByVal Value As Date)
            mCreateDTTM = Value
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
    '''     Gets or sets Modify DTTM
    ''' </summary>   
    Public Property ModifyDTTM() As Date

        Get
            Return mModifyDTTM
        End Get
        Set(ByVal Value As Date)
            mModifyDTTM = Value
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

        ' The mappings must be set first, since Load is passed MyBase.FieldMappings and reads
        ' whatever it holds at that moment.
        MyBase.FieldMappings = WIC.Vendor.Mapping.SignaturePageMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        'Set object members to default values.
        mSignaturePageId = 0
        ' Strings start as "". VB's = treats "" and Nothing alike, so an equality test against ""
        ' also matches Nothing.
        mVendorId = ""
        ' Assigning Nothing to a Date stores Date.MinValue (1/1/0001); test for that value, not
        ' Nothing.
        mReturendDate = Nothing
        mContractSentDate = Nothing
        mCreateUserId = ""
        mCreateDTTM = Nothing
        mModifyUserId = ""
        mModifyDTTM = Nothing
        ' ContractInitDate is reset here too, so all four dates start at Date.MinValue.
        mContractInitDate = Nothing

    End Sub

#End Region

    ''' <summary>
    '''     Validates the contents of all object fields.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class

''' <summary>
'''     This class represents a collection of SignaturePage objects.
''' </summary>
Public Class SignaturePages
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As SignaturePage
        Get
            ' CType throws InvalidCastException if the item at that index is not a SignaturePage.
            Return CType(MyBase.Item(index), SignaturePage)
        End Get
        Set(ByVal Value As SignaturePage)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
