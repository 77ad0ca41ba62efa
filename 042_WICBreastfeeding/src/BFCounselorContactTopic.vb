''' <summary>
''' Links one counselor contact to one contact topic, mapped to BFCOUNSELORCONTACTTOPIC by
''' BFCounselorContactTopicMapping.
''' </summary>
<Serializable()> Public Class BFCounselorContactTopic
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Together with mBFContactTopicId, this names one contact-topic pair. Both ids start at 0
    ''' through Nothing.
    ''' </summary>
    Private mBFCounselorContactId As Integer
    Private mBFContactTopicId As Integer
    ''' <summary>
    ''' Audit fields: the user ids reset to empty strings and the dates to Date.MinValue.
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

    Public Property BFContactTopicId() As Integer
        Get
            Return mBFContactTopicId
        End Get
        Set(ByVal Value As Integer)
            mBFContactTopicId = Value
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
        Me.FieldMappings = Mapping.BFCounselorContactTopicMapping.GetMappings()
        ' Load reads the mappings assigned on the line above, so these two lines must stay in this
        ' order.
        FieldValues.Load(Me.FieldMappings)
        ' This class inherits BusinessObject directly and there is no shared counselor-contact
        ' base here, so every field is reset in this method.
        mBFCounselorContactId = Nothing
        mBFContactTopicId = Nothing
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    ''' <summary>
    ''' Performs no checks, so any pair of ids is accepted, including 0 for both.
    ''' </summary>
    Public Overrides Sub Verify()
        ' insert verifications so Set methods
        ' can be called in any order

    End Sub

End Class 'BFCounselorContactTopic
