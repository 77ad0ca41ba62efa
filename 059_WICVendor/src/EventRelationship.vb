' Holds an EventId, a FollowupActivityId and an EventTypeCode, along with an update record code
' and create and modify audit stamps, as a BPDS BusinessObject. InitObject attaches the column
' mappings from EventRelationshipMapping, loads them into FieldValues and then resets every field
' to a blank default. Verify is overridden with an empty body, so this object adds no validation
' of its own.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class EventRelationship

    Inherits BusinessObject

#Region " Accessors "

    Private mEventId As Integer

    Public Property EventId() As Integer
        Get
            Return mEventId
        End Get
        Set(ByVal Value As Integer)
            mEventId = Value
        End Set
    End Property

    Private mFollowupActivityId As Integer

    Public Property FollowupActivityId() As Integer
        Get
            Return mFollowupActivityId
        End Get
        Set(ByVal Value As Integer)
            mFollowupActivityId = Value
        End Set
    End Property

    Private mEventTypeCode As Integer

    Public Property EventTypeCode() As Integer
        Get
            Return mEventTypeCode
        End Get
        Set(ByVal Value As Integer)
            mEventTypeCode = Value
        End Set
    End Property

    Private mUpdateRecordCode As String

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property

    Private mCreateUserId As String

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Private mCreateDate As DateTime

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUserId As String

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Private mModifyDate As DateTime

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' The mappings are assigned to the base before FieldValues.Load runs because Load is handed
    ''' MyBase.FieldMappings; swapping the two lines would load whatever the base held before. The
    ''' field resets then give 0 for the ids and the type code, empty strings for the text fields,
    ''' and DateTime.MinValue for both dates.
    ''' </summary>
    Protected Overrides Sub InitObject()

        MyBase.FieldMappings = EventRelationshipMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)

        mEventId = 0
        mFollowupActivityId = 0
        mEventTypeCode = 0
        mUpdateRecordCode = String.Empty
        mCreateUserId = String.Empty
        ' Until a value is loaded or assigned, CreateDate and ModifyDate read as
        ' DateTime.MinValue, so a comparison with MinValue tells whether a date has been set.
        mCreateDate = DateTime.MinValue
        mModifyUserId = String.Empty
        mModifyDate = DateTime.MinValue

    End Sub

    ''' <summary>
    ''' The empty body means Verify never rejects an EventRelationship, whatever its field values.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
