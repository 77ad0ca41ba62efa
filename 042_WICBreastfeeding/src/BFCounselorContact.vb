''' <summary>
''' One breastfeeding counselor contact row, mapped to BFCOUNSELORCONTACT by
''' BFCounselorContactMapping. Its topics are stored apart as BFCounselorContactTopic rows.
''' </summary>
<Serializable()> Public Class BFCounselorContact
    Inherits BFCounselorContactBase

    ''' <summary>
    ''' Key of the contact row. InitObject sets it to 0 through Nothing, so 0 is what a contact
    ''' holds until a key is given to it.
    ''' </summary>
    Private mBFCounselorContactId As Integer
    ''' <summary>
    ''' Status code kept as plain text. InitObject resets it to an empty string, not to Nothing.
    ''' </summary>
    Private mWicStatusCode As String
    ''' <summary>
    ''' Starts False after InitObject, because Nothing on a Boolean gives False.
    ''' </summary>
    Private mReferred As Boolean
    Private mContactType As String
    ''' <summary>
    ''' Audit fields: the user ids reset to empty strings and the two dates to Date.MinValue, since
    ''' Nothing on a Date gives that value.
    ''' </summary>
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

    Public Property BFCounselorContactId() As Integer
        Get
            Return mBFCounselorContactId
        End Get
        Set(ByVal Value As Integer)
            mBFCounselorContactId = Value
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

    Public Property Referred() As Boolean
        Get
            Return mReferred
        End Get
        Set(ByVal Value As Boolean)
            mReferred = Value
        End Set
    End Property

    Public Property ContactType() As String
        Get
            Return mContactType
        End Get
        Set(ByVal Value As String)
            mContactType = Value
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

    Protected Overrides Sub InitObject()
        ' Initialize Field Mapping
        Me.FieldMappings = Mapping.BFCounselorContactMapping.GetMappings()
        ' Load is handed the mappings assigned on the line above, so this call has to come after
        ' that assignment.
        FieldValues.Load(Me.FieldMappings)
        ' The base InitObject resets StateWicId to an empty string and ContactDate and
        ' BFCounselorId to their type defaults. It runs after the mappings load and before this
        ' class resets its own fields.
        MyBase.InitObject()
        ' Nothing on an Integer gives 0, so a fresh contact reads as id 0.
        mBFCounselorContactId = Nothing
        mWicStatusCode = ""
        mReferred = False
        mContactType = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

End Class 'BFCounselorContact
