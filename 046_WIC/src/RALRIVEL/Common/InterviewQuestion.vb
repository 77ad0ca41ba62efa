' Business object for one question of an interview. It is keyed by interview and question IDs and
' holds type codes, links to text and name rows, a required-answer flag, a date range, a sort
' value and audit fields. InitObject takes its column mappings from InterviewQuestionMapping and
' resets the fields, leaving both range dates at Date.MinValue. LoadDateRange writes that range
' into two form labels and shows a date only when it lies strictly between the minimum and maximum
' Date.
Namespace WIC.Common
<Serializable()> _
Public Class InterviewQuestion
	Inherits DRALENIA.BPDS.BusinessObject

	Private mInterviewID As Integer
	''' <summary>
	''' Long, matching the Int64 type name in InterviewQuestionMapping and the Long question ID in
	''' InterviewAnswer.
	''' </summary>
	Private mInterviewQuestionID As Long
	Private mQuestionType As String
	Private mAnswerType As String
	Private mInterviewTextID As Integer
	Private mInterviewNameID As Integer
	Private mRequireAnswer As Boolean
	Private mEffectiveDate As Date
	Private mEndDate As Date
	Private mSortValue As Integer
	Private mCreateUserID As String
	Private mCreateDate As Date
	Private mModifyUserID As String
	Private mModifyDate As Date

	Public Property InterviewID() As Integer
		Get
			Return mInterviewID
		End Get
		Set(ByVal Value As Integer)
			mInterviewID = Value
		End Set
	End Property

	Public Property InterviewQuestionID() As Long
		Get
			Return mInterviewQuestionID
		End Get
		Set(ByVal Value As Long)
			mInterviewQuestionID = Value
		End Set
	End Property

	Public Property QuestionType() As String
		Get
			Return mQuestionType
		End Get
		Set(ByVal Value As String)
			mQuestionType = Value
		End Set
	End Property

	Public Property AnswerType() As String
		Get
			Return mAnswerType
		End Get
		Set(ByVal Value As String)
			mAnswerType = Value
		End Set
	End Property

	Public Property InterviewTextID() As Integer
		Get
			Return mInterviewTextID
		End Get
		Set(ByVal Value As Integer)
			mInterviewTextID = Value
		End Set
	End Property

	Public Property InterviewNameID() As Integer
		Get
			Return mInterviewNameID
		End Get
		Set(ByVal Value As Integer)
			mInterviewNameID = Value
		End Set
	End Property

	Public Property RequireAnswer() As Boolean
		Get
			Return mRequireAnswer
		End Get
		Set(ByVal Value As Boolean)
			mRequireAnswer = Value
		End Set
	End Property

	Public Property EffectiveDate() As Date
		Get
			Return mEffectiveDate
		End Get
		Set(ByVal Value As Date)
			mEffectiveDate = Value
		End Set
	End Property

	Public Property EndDate() As Date
		Get
			Return mEndDate
		End Get
		Set(ByVal Value As Date)
			mEndDate = Value
		End Set
	End Property

	Public Property SortValue() As Integer
		Get
			Return mSortValue
		End Get
		Set(ByVal Value As Integer)
			mSortValue = Value
		End Set
	End Property

	Public Property CreateUserID() As String
		Get
			Return mCreateUserID
		End Get
		Set(ByVal Value As String)
			mCreateUserID = Value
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

	Public Property ModifyUserID() As String
		Get
			Return mModifyUserID
		End Get
		Set(ByVal Value As String)
			mModifyUserID = Value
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

	Public Sub New()

	End Sub

	Protected Overrides Sub InitObject()
		MyBase.InitObject()

		' The mapping lists every property here by name, so property and mapping entries must be
		' changed together.
		FieldMappings = Mapping.InterviewQuestionMapping.GetMappings()

		mInterviewID = 0
		mInterviewQuestionID = 0
		mQuestionType = String.Empty
		mAnswerType = String.Empty
		mInterviewTextID = 0
		mInterviewNameID = 0
		mRequireAnswer = False
        ' Date.MinValue for both range dates is what LoadDateRange treats as no date and shows as
        ' an empty label.
        mEffectiveDate = Date.MinValue
		mEndDate = Date.MinValue
		mSortValue = 0
		mCreateUserID = String.Empty
		mCreateDate = Date.MinValue
		mModifyUserID = String.Empty
		mModifyDate = Date.MinValue
	End Sub
	Public Overrides Sub Verify()		'override so we can write our own custom validation
	End Sub


	'---------------------------------------------------------------------
	' LoadDateRange
	'
	'	Load the Dates if they have valid values.
	'---------------------------------------------------------------------
	Public Sub LoadDateRange(ByVal lblEffectiveDate As Windows.Forms.Label, ByVal lblEndDate As Windows.Forms.Label)


		' Strict comparisons make both Date.MinValue and Date.MaxValue count as no date, so a
		' bound left at either extreme clears its label. Both labels must be non-null, since every
		' branch sets their Text.
		If (Date.MinValue < Me.EffectiveDate) AndAlso (Me.EffectiveDate < Date.MaxValue) Then
            ' In this custom format the slash is replaced by the current culture's date separator,
            ' so the separator shown can differ from a slash.
            lblEffectiveDate.Text = Me.EffectiveDate.ToString("MM/dd/yyyy")
		Else
			lblEffectiveDate.Text = String.Empty
		End If

		If (Date.MinValue < Me.EndDate) AndAlso (Me.EndDate < Date.MaxValue) Then
            lblEndDate.Text = Me.EndDate.ToString("MM/dd/yyyy")
		Else
			lblEndDate.Text = String.Empty
		End If

	End Sub

End Class
End Namespace
