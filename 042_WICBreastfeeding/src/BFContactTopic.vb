''' <summary>
''' A topic a counselor can discuss at a contact, mapped to BFCONTACTTOPIC by
''' BFContactTopicMapping. Only active topics are offered on a new contact.
''' </summary>
<Serializable()> Public Class BFContactTopic
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Key of the topic; InitObject assigns Nothing, which for an Integer is 0, so a new topic has
    ''' id 0 until one is set.
    ''' </summary>
    Private mBFContactTopicId As Integer
    Private mDescription As String
    ''' <summary>
    ''' Starts False from InitObject, so a newly created topic stays inactive until IsActive is set
    ''' to True.
    ''' </summary>
    Private mIsActive As Boolean
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

    Public Property BFContactTopicId() As Integer
        Get
            Return mBFContactTopicId
        End Get
        Set(ByVal Value As Integer)
            ' The setter stores any value, including 0 or a negative number, without checks.
            mBFContactTopicId = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Public Property IsActive() As Boolean
        Get
            Return mIsActive
        End Get
        Set(ByVal Value As Boolean)
            mIsActive = Value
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

    ''' <summary>
    ''' Sets FieldMappings from BFContactTopicMapping first, because the next line loads FieldValues
    ''' from those mappings, and then resets every backing field.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Initialize Field Mapping
        Me.FieldMappings = Mapping.BFContactTopicMapping.GetMappings()
        FieldValues.Load(Me.FieldMappings)
        mBFContactTopicId = Nothing
        mDescription = ""
        mIsActive = False
        mCreateUserId = ""
        ' Nothing assigned to a Date gives Date.MinValue, so CreateDate and ModifyDate start at
        ' that value rather than the current time.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    Public Overrides Sub Verify()
        ' insert verifications so Set methods
        ' can be called in any order

    End Sub

End Class 'BFContactTopic
