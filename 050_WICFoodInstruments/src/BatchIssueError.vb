''' <summary>
''' One error text recorded against a batch issuance for a single StateWicID.
''' </summary>
<Serializable()> _
Public Class BatchIssueError
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' BatchIssueID refers to the batch by the same Integer id that BatchIssue uses. StateWicID
    ''' names the single id the error text is recorded for.
    ''' </summary>
    Private mBatchIssueID As Integer
    Private mStateWicID As String
    ''' <summary>
    ''' ErrorTxt holds the message exactly as given; no length limit or trimming is applied here.
    ''' </summary>
    Private mErrorTxt As String
    ''' <summary>
    ''' The audit fields are plain storage and are filled by callers, not by this class.
    ''' </summary>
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

    Public Property StateWicID() As String
        Get
            Return (mStateWicID)
        End Get

        Set(ByVal Value As String)
            mStateWicID = Value
        End Set

    End Property

    Public Property ErrorTxt() As String
        Get
            Return (mErrorTxt)
        End Get

        Set(ByVal Value As String)
            mErrorTxt = Value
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
    ''' Calling InitObject here means every new error object already has its mappings loaded and its
    ''' fields reset.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' BatchIssueErrorMapping supplies the field mappings for this class. Load must come after
        ' this assignment because it reads FieldMappings.
        FieldMappings = WIC.FoodInstruments.Mapping.BatchIssueErrorMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' BatchIssueID starts at 0 and the audit dates at DateTime.MinValue, because Nothing gives
        ' those defaults. The strings start as "".
        mBatchIssueID = Nothing
        mStateWicID = ""
        mErrorTxt = ""
        mCreateUserID = ""
        mCreateDate = Nothing
        mModifyUserID = ""
        mModifyDate = Nothing

    End Sub


    ''' <summary>
    ''' No checks run, so an error with BatchIssueID 0, an empty StateWicID or an empty ErrorTxt
    ''' still passes Verify.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class
