''' <summary>
''' Class to hold the priority for a WIC status
''' </summary>
''' <remarks></remarks>
Public Class PriorityPerWicStatusItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Class Level Variables"

    ''' <summary>
    ''' Text fields plus audit user ids and dates. InitObject starts every one of them at
    ''' String.Empty or DateTime.MinValue.
    ''' </summary>
    Private mWicStatus As String
    Private mPriority As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime


#End Region

#Region "Properties"
    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal Value As String)
            mWicStatus = Value
        End Set
    End Property

    Public Property Priority() As String
        Get
            Return mPriority
        End Get
        Set(ByVal Value As String)
            mPriority = Value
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

#End Region

#Region "Construction"
    ''' <summary>
    ''' The constructor assigns nothing itself; initial values are set in InitObject.
    ''' </summary>
    Public Sub New()
    End Sub

    Protected Overrides Sub InitObject()

        ' The mapping list is assigned first, because FieldValues.Load takes it as its argument;
        ' the member resets follow.
        FieldMappings = Mapping.PriorityPerWicStatusItemMapping.GetMappings
        FieldValues.Load(FieldMappings)
        'Initialize values
        mWicStatus = String.Empty
        mPriority = String.Empty
        mCreateUserId = String.Empty
        mCreateDate = DateTime.MinValue
        mModifyUserId = String.Empty
        mModifyDate = DateTime.MinValue
    End Sub
#End Region

    ''' <summary>
    ''' Adds no rules and does not clear BrokenRules, so calling Verify on this item leaves its rule
    ''' list as it was.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub


End Class
