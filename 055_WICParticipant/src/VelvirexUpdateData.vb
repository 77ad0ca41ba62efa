' Pairs a participant's currently saved values (the Spirit fields) with the Common Area values for
' the same person (the Common fields), and decides how their differences are applied. Differences
' in SSN, first name, last name, middle initial and race code count as automatic updates.
' Differences in gender or date of birth are counted separately as approval updates.
' DescriptionForAutomaticUpdates turns the automatic differences into a message, and
' ChangeMemberInternalValues copies every differing Common value onto a Member. The rejection
' fields and the not-found flag are only stored; no method here reads them.
Imports DRALENIA.BPDS

<Serializable()> Public Class VelvirexUpdateData
	Inherits BusinessObject

#Region "Private Variables"
    Private mStateWicID As String
    Private mExternalID As String
    Private mSpiritSSN As String
    Private mCommonSSN As String
    Private mSpiritFirstName As String
    Private mCommonFirstName As String
    Private mSpiritLastName As String
    Private mCommonLastName As String
    Private mSpiritMI As String
    Private mCommonMI As String
    Private mSpiritDOB As Date
    Private mCommonDOB As Date
    Private mSpiritGender As String
    Private mCommonGender As String
    Private mSpiritRaceCode As String
    Private mCommonRaceCode As String
    Private mSpiritRace As String
    Private mCommonRace As String
    Private mRejectedBefore As Boolean
    Private mRejectedDate As Date
    Private mRejectedUserID As String
    Private mRecordNotFoundInCommonArea As Boolean
#End Region

    Public Property StateWicID() As String
        Get
            Return mStateWicID
        End Get
        Set(ByVal value As String)
            mStateWicID = value
        End Set
    End Property

    Public Property ExternalID() As String
        Get
            Return mExternalID
        End Get
        Set(ByVal value As String)
            mExternalID = value
        End Set
    End Property

    Public Property SpiritSSN() As String
        Get
            Return mSpiritSSN
        End Get
        Set(ByVal value As String)
            mSpiritSSN = value
        End Set
    End Property

    Public Property CommonSSN() As String
        Get
            Return mCommonSSN
        End Get
        Set(ByVal value As String)
            mCommonSSN = value
        End Set
    End Property

    Public Property SpiritFirstName() As String
        Get
            Return mSpiritFirstName
        End Get
        Set(ByVal value As String)
            mSpiritFirstName = value
        End Set
    End Property

    Public Property CommonFirstName() As String
        Get
            Return mCommonFirstName
        End Get
        Set(ByVal value As String)
            mCommonFirstName = value
        End Set
    End Property

    Public Property SpiritLastName() As String
        Get
            Return mSpiritLastName
        End Get
        Set(ByVal value As String)
            mSpiritLastName = value
        End Set
    End Property

    Public Property CommonLastName() As String
        Get
            Return mCommonLastName
        End Get
        Set(ByVal value As String)
            mCommonLastName = value
        End Set
    End Property

    Public Property SpiritMI() As String
        Get
            Return mSpiritMI
        End Get
        Set(ByVal value As String)
            mSpiritMI = value
        End Set
    End Property

    Public Property CommonMI() As String
        Get
            Return mCommonMI
        End Get
        Set(ByVal value As String)
            mCommonMI = value
        End Set
    End Property

    Public Property SpiritDOB() As Date
        Get
            Return mSpiritDOB
        End Get
        Set(ByVal value As Date)
            mSpiritDOB = value
        End Set
    End Property

    Public Property CommonDOB() As Date
        Get
            Return mCommonDOB
        End Get
        Set(ByVal value As Date)
            mCommonDOB = value
        End Set
    End Property

    Public Property SpiritGender() As String
        Get
            Return mSpiritGender
        End Get
        Set(ByVal value As String)
            mSpiritGender = value
        End Set
    End Property

    Public Property CommonGender() As String
        Get
            Return mCommonGender
        End Get
        Set(ByVal value As String)
            mCommonGender = value
        End Set
    End Property

    Public Property SpiritRaceCode() As String
        Get
            Return mSpiritRaceCode
        End Get
        Set(ByVal value As String)
            mSpiritRaceCode = value
        End Set
    End Property

    Public Property CommonRaceCode() As String
        Get
            Return mCommonRaceCode
        End Get
        Set(ByVal value As String)
            mCommonRaceCode = value
        End Set
    End Property

    Public Property SpiritRace() As String
        Get
            Return mSpiritRace
        End Get
        Set(ByVal value As String)
            mSpiritRace = value
        End Set
    End Property

    Public Property CommonRace() As String
        Get
            Return mCommonRace
        End Get
        Set(ByVal value As String)
            mCommonRace = value
        End Set
    End Property

    Public Property RejectedBefore() As Boolean
        Get
            Return mRejectedBefore
        End Get
        Set(ByVal value As Boolean)
            mRejectedBefore = value
        End Set
    End Property

    Public Property RejectedDate() As Date
        Get
            Return mRejectedDate
        End Get
        Set(ByVal value As Date)
            mRejectedDate = value
        End Set
    End Property

    Public Property RejectedUserID() As String
        Get
            Return mRejectedUserID
        End Get
        Set(ByVal value As String)
            mRejectedUserID = value
        End Set
    End Property

    Public Property RecordNotFoundInCommonArea() As Boolean
        Get
            Return mRecordNotFoundInCommonArea
        End Get
        Set(ByVal value As Boolean)
            mRecordNotFoundInCommonArea = value
        End Set
    End Property

    ''' <summary>
    ''' Calls InitObject directly, so a new instance starts with the defaults InitObject assigns
    ''' before any property is set.
    ''' </summary>
    Public Sub New()
        Call Me.InitObject()
    End Sub

    ''' <summary>
    ''' Both sides of each pair start equal, as empty strings or the minimum Date. A fresh instance
    ''' therefore reports no automatic and no approval updates until one side is filled in.
    ''' </summary>
    Protected Overrides Sub InitObject()
        mStateWicID = ""
        mSpiritSSN = ""
        mCommonSSN = ""
        mSpiritFirstName = ""
        mCommonFirstName = ""
        mSpiritLastName = ""
        mCommonLastName = ""
        mSpiritMI = ""
        mCommonMI = ""
        mSpiritDOB = Nothing
        mCommonDOB = Nothing
        mSpiritGender = ""
        mCommonGender = ""
        mSpiritRaceCode = ""
        mCommonRaceCode = ""
        mSpiritRace = ""
        mCommonRace = ""
        mRejectedBefore = False
        mRejectedDate = Nothing
        mRejectedUserID = ""
        mRecordNotFoundInCommonArea = False
    End Sub

    Public Overrides Sub Verify()

    End Sub

    ''' <summary>
    ''' Or evaluates all five comparisons rather than stopping at the first true one. The result is
    ''' True if any pair differs, and False only when all five match.
    ''' </summary>
    Public Function AreThereAutomaticUpdates() As Boolean
        Return (mSpiritSSN <> mCommonSSN) Or (mSpiritFirstName <> mCommonFirstName) Or (mSpiritLastName <> mCommonLastName) Or (mSpiritMI <> mCommonMI) Or (mSpiritRaceCode <> mCommonRaceCode)
    End Function

    ''' <summary>
    ''' Dates are compared by their short-date text, so two values on the same day with different
    ''' times count as equal. Two unset dates both format as the minimum date and also match.
    ''' </summary>
    Public Function AreThereApprovalUpdates() As Boolean
        Return (mSpiritGender <> mCommonGender) Or (mSpiritDOB.ToShortDateString <> mCommonDOB.ToShortDateString)
    End Function

    ''' <summary>
    ''' Builds the message shown before automatic updates are applied: a header, one line per
    ''' differing field, then a closing sentence. It covers the same five fields as
    ''' AreThereAutomaticUpdates. When nothing differs, the header and closing sentence are still
    ''' returned.
    ''' </summary>
    Public Function DescriptionForAutomaticUpdates() As String
        ' The message is built by assigning to the function name. n counts the differing fields
        ' only to choose between "update" and "updates", so with two differences the closing
        ' sentence reads "If you don't want to save the updates cancel and call the help desk to
        ' clarify."
        DescriptionForAutomaticUpdates = "The following currently saved values will be updated with the new Common Area values:"
        Dim n As Integer = 0

        ' Lines are added in the order first name, last name, middle initial, SSN, race. Each line
        ' shows the saved value first and then the Common value.
        If (mSpiritFirstName <> mCommonFirstName) Then
            DescriptionForAutomaticUpdates = DescriptionForAutomaticUpdates & vbCrLf & " First name is now : " & mSpiritFirstName & " and will become : " & mCommonFirstName
            n += 1
        End If
        If (mSpiritLastName <> mCommonLastName) Then
            DescriptionForAutomaticUpdates = DescriptionForAutomaticUpdates & vbCrLf & " Last name is now : " & mSpiritLastName & " and will become : " & mCommonLastName
            n += 1
        End If
        If (mSpiritMI <> mCommonMI) Then
            DescriptionForAutomaticUpdates = DescriptionForAutomaticUpdates & vbCrLf & " Middle initial is now : " & mSpiritMI & " and will become : " & mCommonMI
            n += 1
        End If
        If (mSpiritSSN <> mCommonSSN) Then
            DescriptionForAutomaticUpdates = DescriptionForAutomaticUpdates & vbCrLf & " SSN is now : " & mSpiritSSN & " and will become : " & mCommonSSN
            n += 1
        End If
        ' Whether this line appears depends on the race codes, but it displays the Race
        ' description fields. It appears even when the two descriptions read the same, and it
        ' shows whatever description text is stored.
        If (mSpiritRaceCode <> mCommonRaceCode) Then
            DescriptionForAutomaticUpdates = DescriptionForAutomaticUpdates & vbCrLf & " Race/Ethnicity is now : " & mSpiritRace & " and will become : " & mCommonRace
            n += 1
        End If
        ' Adds a blank line before the closing sentence. The optional "s" lands mid-sentence,
        ' right after "update" and before " cancel".
        DescriptionForAutomaticUpdates = DescriptionForAutomaticUpdates & vbCrLf & vbCrLf & " If you don't want to save the update"
        If n > 1 Then DescriptionForAutomaticUpdates = DescriptionForAutomaticUpdates & "s"
        DescriptionForAutomaticUpdates = DescriptionForAutomaticUpdates & " cancel and call the help desk to clarify."
    End Function

    ''' <summary>
    ''' Sets on Member every Common value that differs from the saved one, for the five automatic
    ''' fields and for gender and DOB alike. No approval check is made here. Member is passed ByRef,
    ''' but only its properties are assigned.
    ''' </summary>
    Public Sub ChangeMemberInternalValues(ByRef Member As Member)
        If (mSpiritSSN <> mCommonSSN) Then Member.SocialSecurityNumber = mCommonSSN
        If (mSpiritFirstName <> mCommonFirstName) Then Member.FirstName = mCommonFirstName
        If (mSpiritLastName <> mCommonLastName) Then Member.LastName = mCommonLastName
        If (mSpiritMI <> mCommonMI) Then Member.MiddleInitial = mCommonMI
        If (mSpiritRaceCode <> mCommonRaceCode) Then Member.RaceEthnicityCode = mCommonRaceCode
        If (mSpiritGender <> mCommonGender) Then Member.GenderCode = mCommonGender
        ' DOB is compared by short-date text, as in AreThereApprovalUpdates, but the full Common
        ' value, including any time part, is what gets assigned.
        If (mSpiritDOB.ToShortDateString <> mCommonDOB.ToShortDateString) Then Member.DateOfBirth = mCommonDOB
    End Sub
End Class
