Option Strict On
Option Explicit On
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Global

Imports DRALENIA.BPDS.DataAccess
''' <summary>
'''     This class represents the properties and methods of
'''     the StampIssuanceFileListItem.
''' </summary>
Public Class StampIssuanceFileListItem
    Inherits BusinessObject

#Region " Class Member Declarations   "

    ''' <summary>
    ''' These four fields are the whole row; they are filled through the mappings set in InitObject.
    ''' </summary>
    Private mVendorID As String
    Private mStampIssuanceId As Integer
    Private mEffectiveDate As Date
    ''' <summary>
    ''' An unset BankTermDate reads as Date.MinValue. Nothing here requires it to fall after
    ''' EffectiveDate.
    ''' </summary>
    Private mBankTermDate As Date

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
    '''     Gets or sets Vendor ID
    ''' </summary>   
    Public Property VendorID() As String
        Get
            Return mVendorID
        End Get
        Set(ByVal Value As String)
            mVendorID = Value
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
    '''     Gets or sets Bank Term Date
    ''' </summary>   
    Public Property BankTermDate() As Date
        Get
            Return mBankTermDate
        End Get
        Set(ByVal Value As Date)
            mBankTermDate = Value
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

        ' The mappings must be assigned before Load, since Load reads MyBase.FieldMappings as
        ' passed in.
        MyBase.FieldMappings = WIC.Vendor.Mapping.StampIssuanceFileListItemMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        'Set object members to default values.
        mStampIssuanceId = 0
        mVendorID = String.Empty
        ' Nothing on a Date stores Date.MinValue; compare with Date.MinValue to find an unset
        ' date.
        mEffectiveDate = Nothing
        mBankTermDate = Nothing

    End Sub

#End Region

    ''' <summary>
    '''     Validates the contents of all object fields.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class

''' <summary>
'''     This class represents a collection of StampIssuanceFileListItem objects.
''' </summary>
Public Class StampIssuanceFileListItems
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As StampIssuanceFileListItem
        Get
            ' CType throws InvalidCastException if the stored item is not a
            ' StampIssuanceFileListItem.
            Return CType(MyBase.Item(index), StampIssuanceFileListItem)
        End Get
        Set(ByVal Value As StampIssuanceFileListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
