' Holds a person's record: a state WIC id, first and last name, date of birth, WIC status code,
' household id and create/modify audit fields. The participant's constructor runs InitObject,
' which loads ComplianceBuyParticipantMapping into FieldValues before resetting all ten members.
' ComplianceBuys, defined alongside, wraps the base collection so indexing returns ComplianceBuy
' objects rather than participants.
Imports WIC.FoodInstruments

''' <summary>
''' Identified by StateWicId and HouseHoldID, both strings that start empty; nothing here checks
''' their format or uniqueness.
''' </summary>
Public Class ComplianceBuyParticipant
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Member Variables"

    Private mStateWicId As String
    Private mFirstName As String
    Private mLastName As String
    ''' <summary>
    ''' Starts at DateTime.MinValue, the earliest DateTime value, so an unset birth date sorts
    ''' before any real one.
    ''' </summary>
    Private mDateOfBirth As DateTime
    ''' <summary>
    ''' Kept as free text; no set of allowed codes is enforced here.
    ''' </summary>
    Private mWicStatusCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mHouseHoldID As String

#End Region

#Region "Public Properties"

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property

    Public Property DateOfBirth() As DateTime
        Get
            Return mDateOfBirth
        End Get
        Set(ByVal Value As DateTime)
            mDateOfBirth = Value
        End Set
    End Property

    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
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

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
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

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

    Public Property HouseHoldID() As String
        Get
            Return mHouseHoldID
        End Get
        Set(ByVal Value As String)
            mHouseHoldID = Value
        End Set
    End Property
#End Region

#Region "Constructors"

    Sub New()
        ' Runs InitObject so the mappings are loaded and every string member is non-Nothing.
        Call InitObject()
    End Sub

#End Region

#Region "Overrides Subs"

    Protected Overrides Sub InitObject()
        ' Set before FieldValues.Load, which reads the mappings from the base class.
        MyBase.FieldMappings = Mapping.ComplianceBuyParticipantMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)

        mStateWicId = ""
        mFirstName = ""
        mLastName = ""
        mDateOfBirth = DateTime.MinValue
        mWicStatusCode = ""
        mCreateUserId = ""
        mCreateDate = DateTime.MinValue
        mModifyUserId = ""
        mModifyDate = DateTime.MinValue
        mHouseHoldID = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class ComplianceBuys
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Shadows hides the base indexer for callers typed as ComplianceBuys, so buys(i) yields a
    ''' ComplianceBuy, and assignment stores into the base collection.
    ''' </summary>
    Default Shadows Property Item(ByVal index As Integer) As ComplianceBuy
        Get
            Return MyBase.Item(index)
        End Get
        Set(ByVal value As ComplianceBuy)
            MyBase.Item(index) = value
        End Set
    End Property
End Class
