' Holds one waiting-list eligibility profile: its id, effective and expiration dates, the lowest
' unserved priority, a VOC document flag and audit fields. InitObject takes its mappings from
' Mapping.WaitingListEligibilityProfileMapping, loads field values and resets each member; Verify
' performs no checks.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Public Class WaitingListEligibilityProfile
    Inherits BusinessObject

#Region " Class Member Declarations "
    Private mWLEligibilityProfileID As Integer
    ''' <summary>
    ''' DateTime fields exposed through Date properties, which in Visual Basic are the same type.
    ''' </summary>
    Private mEffectiveDate As DateTime
    Private mExpirationDate As DateTime
    ''' <summary>
    ''' A stored integer with 0 as its unset default; nothing in this class compares against it.
    ''' </summary>
    Private mLowestUnServedPriority As Integer
    Private mVOCDocument As Boolean
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region "New Methods"
    ''' <summary>
    ''' Declared Shadows, so it hides rather than overrides any base member of this name, and a call
    ''' made through a base-typed reference would not reach this property.
    ''' </summary>
    Public Shadows Property WLEligibilityProfileID() As Integer
        Get
            Return mWLEligibilityProfileID
        End Get
        Set(ByVal Value As Integer)
            mWLEligibilityProfileID = Value
        End Set
    End Property
   
    Public Property EffectiveDate() As Date
        Get
            Return mEffectiveDate
        End Get
        Set(ByVal Value As Date)
            mEffectiveDate = Value
        End Set
    End Property

    Public Property ExpirationDate() As Date
        Get
            Return mExpirationDate
        End Get
        Set(ByVal Value As Date)
            mExpirationDate = Value
        End Set
    End Property

    Public Property LowestUnServedPriority() As Integer
        Get
            Return mLowestUnServedPriority
        End Get
        Set(ByVal Value As Integer)
            mLowestUnServedPriority = Value
        End Set
    End Property

    Public Property VOCDocument() As Boolean
        Get
            Return mVOCDocument
        End Get
        Set(ByVal Value As Boolean)
            mVOCDocument = Value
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

    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()
        MyBase.FieldMappings = Mapping.WaitingListEligibilityProfileMapping.GetMappings
        FieldValues.Load(Me.FieldMappings)
        mWLEligibilityProfileID = 0
        ' Both dates start at DateTime.MinValue, the value callers see when none was loaded.
        mEffectiveDate = Nothing
        mExpirationDate = Nothing
        mLowestUnServedPriority = 0
        mVOCDocument = False
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub
End Class
