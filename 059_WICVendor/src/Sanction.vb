Option Strict On
Option Explicit On
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Global
Imports DataRow = System.Data.DataRow
Imports DRALENIA.BPDS.DataAccess
''' <summary>
'''     This class represents the properties and methods of
'''     the Sanction.
''' </summary>
Public Class Sanction
    Inherits BusinessObject

#Region " Class Member Declarations   "

    ''' <summary>
    ''' Starts at 0 from InitObject; nothing in this class assigns a real id.
    ''' </summary>
    Private mSanctionId As Integer
    Private mVendorId As String
    ''' <summary>
    ''' Date is a value type and cannot hold a null. An unset occurrence date reads as Date.MinValue
    ''' (1/1/0001 00:00).
    ''' </summary>
    Private mOccurredDate As Date
    ''' <summary>
    ''' The property is written [Type] because Type is a VB keyword. Callers can still write
    ''' sanction.Type without brackets.
    ''' </summary>
    Private mType As String
    ''' <summary>
    ''' Decimal keeps the amount exact, for example 12.50 stays 12.50. The starting 0 cannot be told
    ''' apart from an assessed amount of zero.
    ''' </summary>
    Private mAmountAssessed As Decimal
    Private mUserId As String
    Private mUpdateRecord As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    ''' <summary>
    ''' Held as text rather than Boolean, so callers compare string codes. It starts as "", which
    ''' matches neither code named in the property summary.
    ''' </summary>
    Private mFederal As String
    ''' <summary>
    ''' Points and Days start at 0 and accept any Integer, negatives included; no range is checked
    ''' in this class.
    ''' </summary>
    Private mPoints As Integer
    Private mDays As Integer

#End Region

#Region " Property Access Methods   "

    ''' <summary>	
    '''     Gets or sets Sanction Id
    ''' </summary>   
    Public Property SanctionId() As Integer

        Get
            Return mSanctionId
        End Get
        Set(ByVal Value As Integer)
            mSanctionId = Value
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
    '''     Gets or sets Occurred Date
    ''' </summary>   
    Public Property OccurredDate() As Date

        Get
            Return mOccurredDate
        End Get
        Set(ByVal Value As Date)
            mOccurredDate = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Type
    ''' </summary>   
    Public Property [Type]() As String

        Get
            Return mType
        End Get
        Set(ByVal Value As String)
            mType = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Amount Assessed
    ''' </summary>   
    Public Property AmountAssessed() As Decimal

        Get
            Return mAmountAssessed
        End Get
        Set(ByVal Value As Decimal)
            mAmountAssessed = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets User Id
    ''' </summary>   
    Public Property UserId() As String

        Get
            Return mUserId
        End Get
        Set(ByVal Value As String)
            mUserId = Value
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

    ''' <summary>	
    '''     Gets or sets Federal - T: True / F: False
    ''' </summary>   
    Public Property Federal() As String

        Get
            Return mFederal
        End Get
        Set(ByVal Value As String)
            mFederal = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Points
    ''' </summary>   
    Public Property Points() As Integer

        Get
            Return mPoints
        End Get
        Set(ByVal Value As Integer)
            mPoints = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Days
    ''' </summary>   
    Public Property Days() As Integer

        Get
            Return mDays
        End Get
        Set(ByVal Value As Integer)
            mDays = Value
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

        ' The mappings must be assigned first, because Load reads MyBase.FieldMappings as passed
        ' in.
        MyBase.FieldMappings = WIC.Vendor.Mapping.SanctionMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        'Set object members to default values.
        mSanctionId = 0
        ' VB's = operator treats "" and Nothing as equal. A check against "" therefore also passes
        ' if Nothing is assigned later.
        mVendorId = String.Empty
        ' Assigning Nothing to a Date yields Date.MinValue, so test an unset date against
        ' Date.MinValue, not Nothing.
        mOccurredDate = Nothing
        mType = String.Empty
        mAmountAssessed = 0
        mUserId = String.Empty
        mUpdateRecord = String.Empty
        mCreateUserId = String.Empty
        ' Create and modify stamps also start at Date.MinValue; nothing in this class fills them
        ' in.
        mCreateDate = Nothing
        mModifyUserId = String.Empty
        mModifyDate = Nothing
        mFederal = String.Empty
        mPoints = 0
        mDays = 0

    End Sub

#End Region

    ''' <summary>
    '''     Validates the contents of all object fields.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class

''' <summary>
'''     This class represents a collection of Sanction objects.
''' </summary>
Public Class Sanctions
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As Sanction
        Get
            ' CType throws InvalidCastException if the item at that index is not a Sanction.
            Return CType(MyBase.Item(index), Sanction)
        End Get
        Set(ByVal Value As Sanction)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
