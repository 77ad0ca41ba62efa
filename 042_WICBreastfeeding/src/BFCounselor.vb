''' <summary>
''' A breastfeeding counselor, mapped to BFCOUNSELOR by BFCounselorMapping. A counselor with a
''' UserId is a WIC staff member; one without is outside staff. CounselorName is not stored: the
''' forms build it from the name parts for display.
''' </summary>
<Serializable()> Public Class BFCounselor
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Key of the counselor; left at 0 by InitObject, where Nothing becomes the Integer default.
    ''' </summary>
    Private mBFCounselorId As Integer
    Private mLastName As String
    Private mFirstName As String
    Private mMI As String
    ''' <summary>
    ''' InitObject sets this to an empty string, so a new counselor starts with no UserId rather
    ''' than Nothing.
    ''' </summary>
    Private mUserId As String
    ''' <summary>
    ''' InitObject resets every other string field but not this one, so on a new object it stays
    ''' Nothing rather than an empty string.
    ''' </summary>
    Private mCounselorName As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

    Public Property BFCounselorId() As Integer
        Get
            Return mBFCounselorId
        End Get
        Set(ByVal Value As Integer)
            mBFCounselorId = Value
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

    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property

    Public Property MI() As String
        Get
            Return mMI
        End Get
        Set(ByVal Value As String)
            ' Stored as given; the setter does not trim the value or limit the middle initial to
            ' one character.
            mMI = Value
        End Set
    End Property

    Public Property UserId() As String
        Get
            Return mUserId
        End Get
        Set(ByVal Value As String)
            mUserId = Value
        End Set
    End Property

    Public Property CounselorName() As String
        Get
            Return mCounselorName
        End Get
        Set(ByVal Value As String)
            ' Only stores the value; nothing in this class combines LastName, FirstName and MI, so
            ' CounselorName keeps whatever was last set.
            mCounselorName = Value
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
    ''' Loads FieldMappings from BFCounselorMapping before FieldValues.Load uses them, then resets
    ''' every backing field except mCounselorName.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Initialize Field Mapping
        Me.FieldMappings = Mapping.BFCounselorMapping.GetMappings()
        FieldValues.Load(Me.FieldMappings)
        mBFCounselorId = Nothing
        mLastName = ""
        mFirstName = ""
        mMI = ""
        mUserId = ""
        mCreateUserId = ""
        ' Nothing as a Date is Date.MinValue, so CreateDate and ModifyDate keep that value until
        ' they are set.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    Public Overrides Sub Verify()
        ' insert verifications so Set methods
        ' can be called in any order

    End Sub

End Class 'BFCounselor
