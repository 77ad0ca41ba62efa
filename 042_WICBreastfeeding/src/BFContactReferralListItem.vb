''' <summary>
''' One peer counselor contact of a participant who has delivered, read from
''' V_BFCOUNSELOR_CONTACT_REFERRALS by BFContactReferralListItemMapping, for the counselor
''' contacts report. ContactProtocol1 to 3 tell whether the contact came within 7, 14 or 21
''' days of the actual delivery date.
''' </summary>
<Serializable()> Public Class BFContactReferralListItem
    Inherits DRALENIA.BPDS.BusinessObject

    Private mStateWicId As String
    Private mParticipantName As String
    Private mActualDeliveryDate As Date
    Private mIsReferred As Boolean
    Private mAgencyId As String
    Private mAgencyName As String
    Private mServiceSiteId As String
    Private mServiceSiteName As String
    Private mBFCounselorName As String
    Private mBFCounselorContactDate As Date
    Private mBFCounselorId As Integer

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property ParticipantName() As String
        Get
            Return mParticipantName
        End Get
        Set(ByVal Value As String)
            mParticipantName = Value
        End Set
    End Property

    Public Property ActualDeliveryDate() As Date
        Get
            Return mActualDeliveryDate
        End Get
        Set(ByVal Value As Date)
            mActualDeliveryDate = Value
        End Set
    End Property

    Public Property IsReferred() As Boolean
        Get
            Return mIsReferred
        End Get
        Set(ByVal Value As Boolean)
            mIsReferred = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
        End Set
    End Property

    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set
    End Property

    Public Property ServiceSiteName() As String
        Get
            Return mServiceSiteName
        End Get
        Set(ByVal Value As String)
            mServiceSiteName = Value
        End Set
    End Property

    Public Property BFCounselorName() As String
        Get
            Return mBFCounselorName
        End Get
        Set(ByVal Value As String)
            mBFCounselorName = Value
        End Set
    End Property

    Public Property BFCounselorContactDate() As Date
        Get
            Return mBFCounselorContactDate
        End Get
        Set(ByVal Value As Date)
            mBFCounselorContactDate = Value
        End Set
    End Property

    Public Property BFCounselorId() As Integer
        Get
            Return mBFCounselorId
        End Get
        Set(ByVal Value As Integer)
            mBFCounselorId = Value
        End Set
    End Property

    ''' <summary>
    ''' True when the contact came on the delivery date or within 7 days after it.
    ''' </summary>
    Public ReadOnly Property ContactProtocol1() As Boolean
        Get
            Return ContactWithinDaysOfDelivery(7)
        End Get
    End Property

    ''' <summary>
    ''' True when the contact came on the delivery date or within 14 days after it.
    ''' </summary>
    Public ReadOnly Property ContactProtocol2() As Boolean
        Get
            Return ContactWithinDaysOfDelivery(14)
        End Get
    End Property

    ''' <summary>
    ''' True when the contact came on the delivery date or within 21 days after it.
    ''' </summary>
    Public ReadOnly Property ContactProtocol3() As Boolean
        Get
            Return ContactWithinDaysOfDelivery(21)
        End Get
    End Property

    ''' <summary>
    ''' Counts whole calendar days from the delivery date to the contact date. With either date
    ''' unset (Date.MinValue) the contact is not within any period.
    ''' </summary>
    Private Function ContactWithinDaysOfDelivery(ByVal days As Integer) As Boolean
        If mActualDeliveryDate = Date.MinValue OrElse mBFCounselorContactDate = Date.MinValue Then
            Return False
        End If
        Dim daysAfterDelivery As Long = DateDiff(DateInterval.Day, mActualDeliveryDate.Date, mBFCounselorContactDate.Date)
        Return daysAfterDelivery >= 0 AndAlso daysAfterDelivery <= days
    End Function

    Protected Overrides Sub InitObject()
        ' Initialize Field Mapping
        Me.FieldMappings = Mapping.BFContactReferralListItemMapping.GetMappings()
        FieldValues.Load(Me.FieldMappings)
        mStateWicId = ""
        mParticipantName = ""
        mActualDeliveryDate = Nothing
        mIsReferred = False
        mAgencyId = ""
        mAgencyName = ""
        mServiceSiteId = ""
        mServiceSiteName = ""
        mBFCounselorName = ""
        mBFCounselorContactDate = Nothing
        mBFCounselorId = Nothing
    End Sub

    Public Overrides Sub Verify()
        ' insert verifications so Set methods
        ' can be called in any order

    End Sub

End Class 'BFContactReferralListItem
