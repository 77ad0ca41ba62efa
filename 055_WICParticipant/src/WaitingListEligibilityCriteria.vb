' Holds one waiting-list eligibility criterion tied to a profile id, with a WIC status, an integer
' priority, an age category, effective and expiration dates and audit fields. InitObject takes its
' mappings from Mapping.WaitingListEligibilityCriteriaMapping, loads field values, then zeroes or
' blanks each member. Verify performs no checks, so no order between the two dates is enforced
' here.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Public Class WaitingListEligibilityCriteria
    Inherits BusinessObject

#Region " Class Member Declarations "
    Private mWLEligibilityCriteriaID As Integer
    ''' <summary>
    ''' Held as a plain integer with 0 as its unset default; nothing here checks it against any
    ''' profile.
    ''' </summary>
    Private mWLEligibilityProfileID As Integer
    Private mWicStatus As String
    ''' <summary>
    ''' Integer here, while WaitingListBase keeps Priority as a string, so comparing the two needs a
    ''' conversion.
    ''' </summary>
    Private mPriority As Integer
    Private mAgeCategoryID As String
    ''' <summary>
    ''' Declared DateTime while the properties use Date; in Visual Basic these are the same type, so
    ''' no conversion takes place.
    ''' </summary>
    Private mEffectiveDate As DateTime
    Private mExpirationDate As DateTime
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region "New Methods"
    Public Property WLEligibilityCriteriaID() As Integer
        Get
            Return mWLEligibilityCriteriaID
        End Get
        Set(ByVal Value As Integer)
            mWLEligibilityCriteriaID = Value
        End Set
    End Property

    Public Property WLEligibilityProfileID() As Integer
        Get
            Return mWLEligibilityProfileID
        End Get
        Set(ByVal Value As Integer)
            mWLEligibilityProfileID = Value
        End Set
    End Property

    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal Value As String)
            mWicStatus = Value
        End Set
    End Property

    Public Property Priority() As Integer
        Get
            Return mPriority
        End Get
        Set(ByVal Value As Integer)
            mPriority = Value
        End Set
    End Property

    Public Property AgeCategoryID() As String
        Get
            Return mAgeCategoryID
        End Get
        Set(ByVal Value As String)
            mAgeCategoryID = Value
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

    Public Property EffectiveDate() As Date
        Get
            Return mEffectiveDate
        End Get
        Set(ByVal Value As Date)
            mEffectiveDate = Value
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
        MyBase.FieldMappings = Mapping.WaitingListEligibilityCriteriaMapping.GetMappings
        FieldValues.Load(Me.FieldMappings)
        mWLEligibilityCriteriaID = 0
        mWLEligibilityProfileID = 0
        mWicStatus = ""
        mPriority = 0
        mAgeCategoryID = ""
        ' Both dates start at DateTime.MinValue, which is what an unset effective or expiration
        ' date reads as.
        mEffectiveDate = Nothing
        mExpirationDate = Nothing
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub
End Class
