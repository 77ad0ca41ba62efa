Option Strict On
Option Explicit On
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Global
Imports DataRow = System.Data.DataRow
Imports DRALENIA.BPDS.DataAccess

''' <summary>
'''     This class represents the properties and methods of
'''     the StampReturned.
''' </summary>
Public Class StampReturned
    Inherits BusinessObject

#Region " Class Member Declarations   "

    ''' <summary>
    ''' Starts at 0 from InitObject; nothing here assigns the id.
    ''' </summary>
    Private mStampReturnedId As Integer
    ''' <summary>
    ''' Held as text, so the stamp number is kept exactly as given, leading zeros included.
    ''' </summary>
    Private mStampNumber As String
    Private mVendorId As String
    ''' <summary>
    ''' An unset return date reads as Date.MinValue (1/1/0001), not a null. It sorts ahead of any
    ''' real date.
    ''' </summary>
    Private mStampReturnedDate As Date
    Private mUpdateRecord As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region " Property Access Methods   "

    ''' <summary>	
    '''     Gets or sets Stamp Returned Id
    ''' </summary>   
    Public Property StampReturnedId() As Integer

        Get
            Return mStampReturnedId
        End Get
        Set(ByVal Value As Integer)
            mStampReturnedId = Value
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
    '''     Gets or sets Stamp Returned Date
    ''' </summary>   
    Public Property StampReturnedDate() As Date

        Get
            Return mStampReturnedDate
        End Get
        Set(ByVal Value As Date)
            mStampReturnedDate = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Update Record
    ''' </summary>   
    Public Property UpdateRecord() As String

        Get
            Return mUpdateRecord
        End Get
        Set(ByVal Value As String)
            mUpdateRecord = Value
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

        ' The mappings must come first, since Load reads MyBase.FieldMappings at the moment it is
        ' called.
        MyBase.FieldMappings = WIC.Vendor.Mapping.StampReturnedMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        'Set object members to default values.
        mStampReturnedId = 0
        ' Strings start as "". VB's = treats "" and Nothing as equal, so a check against "" also
        ' matches Nothing.
        mStampNumber = String.Empty
        mVendorId = String.Empty
        mStampReturnedDate = Nothing 'Assign the value as needed.
        mUpdateRecord = String.Empty
        mCreateUserId = String.Empty
        ' Create and modify dates start at Date.MinValue; no code in this class records the
        ' current time.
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
'''     This class represents a collection of StampReturned objects.
''' </summary>
Public Class StampReturneds
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As StampReturned
        Get
            ' CType throws InvalidCastException if the stored item is not a StampReturned.
            Return CType(MyBase.Item(index), StampReturned)
        End Get
        Set(ByVal Value As StampReturned)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
