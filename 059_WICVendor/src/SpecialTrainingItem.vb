Option Strict On
Option Explicit On
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Global
Imports DataRow = System.Data.DataRow
Imports DRALENIA.BPDS.DataAccess

''' <summary>
'''     This class represents the properties and methods of
'''     the SpecialTrainingItem.
''' </summary>
Public Class SpecialTrainingItem
    Inherits BusinessObject

#Region " Class Member Declarations   "

    ''' <summary>
    ''' Starts at 0 from InitObject; this class does not generate ids.
    ''' </summary>
    Private mSpecialTrainingId As Integer
    Private mVendorId As String
    ''' <summary>
    ''' An unset schedule date reads as Date.MinValue (1/1/0001), so it sorts before any real date.
    ''' </summary>
    Private mScheduleDate As Date
    ''' <summary>
    ''' The type code is stored as given; no lookup or allowed-value check is made in this class.
    ''' </summary>
    Private mSpecialTrainingTypeCode As String
    ''' <summary>
    ''' Free text with no length limit enforced here; it starts as "".
    ''' </summary>
    Private mComments As String
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region " Property Access Methods   "

    ''' <summary>	
    '''     Gets or sets Special Training Id
    ''' </summary>   
    Public Property SpecialTrainingId() As Integer

        Get
            Return mSpecialTrainingId
        End Get
        Set(ByVal Value As Integer)
            mSpecialTrainingId = Value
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
    '''     Gets or sets Schedule Date
    ''' </summary>   
    Public Property ScheduleDate() As Date

        Get
            Return mScheduleDate
        End Get
        Set(ByVal Value As Date)
            mScheduleDate = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Special Training Type Code
    ''' </summary>   
    Public Property SpecialTrainingTypeCode() As String

        Get
            Return mSpecialTrainingTypeCode
        End Get
        Set(ByVal Value As String)
            mSpecialTrainingTypeCode = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Comments
    ''' </summary>   
    Public Property Comments() As String

        Get
            Return mComments
        End Get
        Set(ByVal Value As String)
            mComments = Value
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

        ' Assign the mappings before Load, because Load reads MyBase.FieldMappings as passed in.
        ' Swapping the lines loads against the previous mappings.
        MyBase.FieldMappings = WIC.Vendor.Mapping.SpecialTrainingItemMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        'Set object members to default values.
        mSpecialTrainingId = 0
        ' VB's = treats "" and Nothing as equal, so an "" check also passes if Nothing is assigned
        ' later.
        mVendorId = "" 'Assign the value as needed.
        ' Nothing on a Date yields Date.MinValue; detect an unset schedule by comparing with
        ' Date.MinValue.
        mScheduleDate = Nothing 'Assign the value as needed.
        mSpecialTrainingTypeCode = "" 'Assign the value as needed.
        mComments = "" 'Assign the value as needed.
        mUpdateRecordCode = "" 'Assign the value as needed.
        mCreateUserId = "" 'Assign the value as needed.
        ' Create and modify dates start at Date.MinValue; nothing in this class records the
        ' current time.
        mCreateDate = Nothing 'Assign the value as needed.
        mModifyUserId = "" 'Assign the value as needed.
        mModifyDate = Nothing 'Assign the value as needed.

    End Sub

#End Region

    ''' <summary>
    '''     Validates the contents of all object fields.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class

''' <summary>
'''     This class represents a collection of SpecialTrainingItem objects.
''' </summary>
Public Class SpecialTrainingItems
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As SpecialTrainingItem
        Get
            ' CType throws InvalidCastException if the stored item is not a SpecialTrainingItem.
            Return CType(MyBase.Item(index), SpecialTrainingItem)
        End Get
        Set(ByVal Value As SpecialTrainingItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
