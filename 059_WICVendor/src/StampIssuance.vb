Option Strict On
Option Explicit On
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Global
Imports DataRow = System.Data.DataRow
Imports DRALENIA.BPDS.DataAccess
''' <summary>
'''     This class represents the properties and methods of
'''     the StampIssuance.
''' </summary>
Public Class StampIssuance
    Inherits BusinessObject

#Region " Class Member Declarations   "

    ''' <summary>
    ''' Starts at 0 from InitObject; nothing here assigns the id.
    ''' </summary>
    Private mStampIssuanceId As Integer
    ''' <summary>
    ''' IssueDate and EffectiveDate are independent; nothing in this class keeps EffectiveDate on or
    ''' after IssueDate.
    ''' </summary>
    Private mIssueDate As Date
    Private mEffectiveDate As Date
    Private mVendorId As String
    ''' <summary>
    ''' Held as text, so the stamp number is kept exactly as given, leading zeros included.
    ''' </summary>
    Private mStampNumber As String
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region " Property Access Methods   "

    ''' <summary>	
    '''     Gets or sets Stamp Issuance Id
    ''' </summary>   
    Public Property StampIssuanceId() As Integer

        Get
            Return mStampIssuanceId
        End Get
        Set(ByVal Value As Integer)
            mStampIssuanceId = Value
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
    '''     Gets or sets Effective Date
    ''' </summary>   
    Public Property EffectiveDate() As Date

        Get
            Return mEffectiveDate
        End Get
        Set(ByVal Value As Date)
            mEffectiveDate = Value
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
    '''     Gets or sets Stamp Number
    ''' </summary>   
    Public Property StampNumber() As String

        Get
            Return mStampNumber
        End Get
        Set(ByVal Value As String)
            mStampNumber = Value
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

        ' Mappings first, because Load is handed MyBase.FieldMappings and would otherwise read the
        ' earlier value.
        MyBase.FieldMappings = WIC.Vendor.Mapping.StampIssuanceMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        'Set object members to default values.
        mStampIssuanceId = 0
        ' Assigning Nothing to a Date gives Date.MinValue (1/1/0001), which is what an unset issue
        ' or effective date reads as.
        mIssueDate = Nothing
        mEffectiveDate = Nothing
        mVendorId = String.Empty
        ' An empty stamp number is "" rather than Nothing. VB's = treats the two as equal, so ""
        ' checks also match Nothing.
        mStampNumber = String.Empty
        mUpdateRecordCode = String.Empty
        mCreateUserId = String.Empty
        ' Create and modify dates start at Date.MinValue; this class never stamps them.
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
'''     This class represents a collection of StampIssuance objects.
''' </summary>
Public Class StampIssuances
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As StampIssuance
        Get
            ' CType throws InvalidCastException if the item at that index is not a StampIssuance.
            Return CType(MyBase.Item(index), StampIssuance)
        End Get
        Set(ByVal Value As StampIssuance)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
