' Extends the shared waiting-list fields with a removal reason, a status sort value, an update
' flag and audit fields. The constructor calls InitObject itself, so each new instance gets its
' mappings from Mapping.WaitingListMapping and has both its own and the inherited protected fields
' reset before any caller uses it.
Imports DRALENIA.BPDS.Base
''' <summary>
''' business object for the Waiting List aggregate
''' It inherits WaitingListBase, which is also used for the WaitingListItem
''' </summary>
Public Class WaitingList
    Inherits WaitingListBase

#Region " Class Member Declarations "
    Private mReasonRemoved As String
    ' Following field is used when sorting Waiting List Data (wic status sorted in order: R, P, I, etc.) 
    Private mWicStatusSortValue As String
    ''' <summary>
    ''' Set and read only by callers; nothing in this class acts on it.
    ''' </summary>
    Private mUpdateRecord As Boolean
    Private mCreateUserId As String
    Private mCreatedDttm As Date
    Private mModifyUserId As String
    Private mModifyDttm As Date

#End Region

#Region "New Methods"
    Public Property ReasonRemoved() As String
        Get
            Return mReasonRemoved
        End Get
        Set(ByVal Value As String)
            mReasonRemoved = Value
        End Set
    End Property

    Public Property WicStatusSortValue() As String
        Get
            Return mWicStatusSortValue
        End Get
        Set(ByVal Value As String)
            mWicStatusSortValue = Value
        End Set
    End Property

    Public Property UpdateRecord() As Boolean
        Get
            Return mUpdateRecord
        End Get
        Set(ByVal Value As Boolean)
            mUpdateRecord = Value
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

    ''' <summary>
    ''' The audit date properties are backed by mCreatedDttm and mModifyDttm, so the property names
    ''' differ from the fields they expose.
    ''' </summary>
    Public Property CreateDate() As Date
        Get
            Return mCreatedDttm
        End Get
        Set(ByVal Value As Date)
            mCreatedDttm = Value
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
            Return mModifyDttm
        End Get
        Set(ByVal Value As Date)
            mModifyDttm = Value
        End Set
    End Property

    Public Sub New()
        ' Runs the reset at construction, which no other constructor in these files does.
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        MyBase.FieldMappings = Mapping.WaitingListMapping.GetMappings
        FieldValues.Load(Me.FieldMappings)
        ' Also resets the protected fields inherited from WaitingListBase;
        ' mIsActivationNoticeQueued is the one inherited field left at its type default.
        mStateWicId = ""
        mAddedDate = Nothing
        mIsAddedTime = False
        mHasCallPlaced = False
        mHasLetterSent = False
        mApplicationDate = Nothing
        mPriority = ""
        mHasVocdocument = False
        mReasonRemoved = ""
        mWicStatusSortValue = ""
        mUpdateRecord = False
        mCreateUserId = ""
        mCreatedDttm = Nothing
        mModifyUserId = ""
        mModifyDttm = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub
#End Region

End Class
