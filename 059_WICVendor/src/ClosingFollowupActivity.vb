' Holds one record pairing an opening type id with a closing type id, plus a Type value and audit
' user and date fields, on the BPDS BusinessObject base. The constructor runs InitObject, which
' takes its field mappings from ClosingFollowupActivityMapping, loads field values from them, then
' resets every property to its empty value. ClosingFollowupActivitys gives typed indexed access to
' a collection of these records.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

<Serializable()> _
Public Class ClosingFollowupActivity

    Inherits BusinessObject

#Region "Private Variables"

    Private mOpeningTypeID As Integer
    Private mClosingTypeID As Integer
    Private mCREATEUSERID As String
    Private mCreateDate As Date
    Private mMODIFYUSERID As String
    Private mModifyDate As Date
    Private mType As Integer

#End Region

#Region "Public Properties"

    Public Property OpeningTypeID() As Integer
        Get
            Return mOpeningTypeID
        End Get
        Set(ByVal Value As Integer)
            mOpeningTypeID = Value
        End Set
    End Property

    Public Property ClosingTypeID() As Integer
        Get
            Return mClosingTypeID
        End Get
        Set(ByVal Value As Integer)
            mClosingTypeID = Value
        End Set
    End Property

    Public Property CREATEUSERID() As String
        Get
            Return mCREATEUSERID
        End Get
        Set(ByVal Value As String)
            mCREATEUSERID = Value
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

    Public Property MODIFYUSERID() As String
        Get
            Return mMODIFYUSERID
        End Get
        Set(ByVal Value As String)
            mMODIFYUSERID = Value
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

    Public Property Type() As Integer
        Get
            Return mType
        End Get
        Set(ByVal Value As Integer)
            mType = Value
        End Set
    End Property

#End Region

#Region "New"

    Public Sub New()

        MyBase.New()

        InitObject()

    End Sub

#End Region

#Region "Init Object"

    ''' <summary>
    ''' Mappings are fetched and loaded before the private fields are reset, so a new object shows
    ''' the reset values: 0 for the ids and Type, empty strings for the user ids, and Date.MinValue
    ''' (1 January 0001) for both dates.
    ''' </summary>
    Protected Overrides Sub InitObject()

        FieldMappings = ClosingFollowupActivityMapping.GetMappings

        FieldValues.Load(FieldMappings)

        mOpeningTypeID = 0
        mClosingTypeID = 0
        mCREATEUSERID = ""
        mCreateDate = Date.MinValue
        mMODIFYUSERID = ""
        mModifyDate = Date.MinValue
        mType = 0

    End Sub


#End Region

#Region "Verify"

    ''' <summary>
    ''' Performs no checks, so any combination of values passes verification.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class ClosingFollowupActivitys

    Inherits BusinessObjectCollection

#Region "Public Properties"

    ''' <summary>
    ''' Shadows the base Item with a typed version. Callers that hold the collection as a
    ''' BusinessObjectCollection still reach the base Item, not this one.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As ClosingFollowupActivity
        Get
            Return MyBase.Item(index)
        End Get
        Set(ByVal value As ClosingFollowupActivity)
            MyBase.Item(index) = value
        End Set
    End Property

#End Region

End Class
