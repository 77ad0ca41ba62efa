''' <summary>
''' Links one food instrument set to a batch issuance by BatchIssueID and FoodInstrumentSetID, with
''' its received and added times.
''' </summary>
<Serializable()> _
Public Class BatchIssueDetail
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' The pair BatchIssueID and FoodInstrumentSetID ties one set to one batch. Nothing in this
    ''' class stops two objects from holding the same pair.
    ''' </summary>
    Private mBatchIssueID As Integer
    Private mFoodInstrumentSetID As Integer
    ''' <summary>
    ''' ReceivedDate and AddedDttm are separate DateTime values, and no rule orders one before the
    ''' other.
    ''' </summary>
    Private mReceivedDate As DateTime
    Private mAddedDttm As DateTime
    Private mCreateUserID As String
    Private mCreateDate As DateTime
    Private mModifyUserID As String
    Private mModifyDate As DateTime

    Public Property BatchIssueID() As Integer
        Get
            Return (mBatchIssueID)
        End Get

        Set(ByVal Value As Integer)
            mBatchIssueID = Value
        End Set

    End Property

    Public Property FoodInstrumentSetID() As Integer
        Get
            Return (mFoodInstrumentSetID)
        End Get

        Set(ByVal Value As Integer)
            mFoodInstrumentSetID = Value
        End Set

    End Property

    Public Property ReceivedDate() As DateTime
        Get
            Return (mReceivedDate)
        End Get

        Set(ByVal Value As DateTime)
            mReceivedDate = Value
        End Set

    End Property

    Public Property AddedDttm() As DateTime
        Get
            Return (mAddedDttm)
        End Get

        Set(ByVal Value As DateTime)
            mAddedDttm = Value
        End Set

    End Property

    Public Property CreateUserID() As String
        Get
            Return (mCreateUserID)
        End Get

        Set(ByVal Value As String)
            mCreateUserID = Value
        End Set

    End Property

    Public Property CreateDate() As DateTime
        Get
            Return (mCreateDate)
        End Get

        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set

    End Property

    Public Property ModifyUserID() As String
        Get
            Return (mModifyUserID)
        End Get

        Set(ByVal Value As String)
            mModifyUserID = Value
        End Set

    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return (mModifyDate)
        End Get

        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set

    End Property

    ''' <summary>
    ''' The constructor calls InitObject so that the mappings are loaded and the fields reset before
    ''' any property is used.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mapping set comes from BatchIssueDetailMapping. FieldValues.Load is given it on the
        ' next line, so the two steps must keep this order.
        FieldMappings = WIC.FoodInstruments.Mapping.BatchIssueDetailMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' Both ids start at 0 and all dates at DateTime.MinValue, since Nothing gives those
        ' defaults for Integer and DateTime. Check for 0 or MinValue to see whether a value was
        ' set.
        mBatchIssueID = Nothing
        mFoodInstrumentSetID = Nothing
        mReceivedDate = Nothing
        mAddedDttm = Nothing
        ' Only the two user id strings are set to "". The remaining fields rely on the defaults
        ' that Nothing gives.
        mCreateUserID = ""
        mCreateDate = Nothing
        mModifyUserID = ""
        mModifyDate = Nothing

    End Sub

    ''' <summary>
    ''' No checks run, so a detail with BatchIssueID 0 or FoodInstrumentSetID 0 still passes Verify.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class
