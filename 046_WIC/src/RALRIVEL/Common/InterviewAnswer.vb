' Business object for one answer to an interview question. It is keyed by interview, question and
' answer IDs and holds links to the next question and to a text row, two flags, a sort value, a
' next-action code and audit fields. InitObject takes its column mappings from
' InterviewAnswerMapping. It resets every field to zero, False, empty text or Date.MinValue, so a
' new object starts with no links set.
Namespace WIC.Common

<Serializable()> _
Public Class InterviewAnswer
	Inherits DRALENIA.BPDS.BusinessObject

	Private mInterviewID As Integer
	''' <summary>
	''' Long, unlike the other IDs, matching the Int64 type name given for this field in
	''' InterviewAnswerMapping and the Long question ID in InterviewQuestion.
	''' </summary>
	Private mInterviewQuestionID As Long
	Private mInterviewAnswerID As Integer
	Private mNextInterviewQuestionID As Integer
	Private mInterviewTextID As Integer
	Private mRequireComment As Boolean
	Private mActive As Boolean
	Private mSortValue As Integer
	Private mCreateUserID As String
	Private mCreateDate As Date
	Private mModifyUserID As String
	Private mModifyDate As Date

	''' <summary>
	''' Mapped to a 10-character column, so codes held here must fit in 10 characters.
	''' </summary>
	Private mNextAction As String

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

	Public Property InterviewAnswerID() As Integer
		Get
			Return mInterviewAnswerID
		End Get
		Set(ByVal Value As Integer)
			mInterviewAnswerID = Value
		End Set
	End Property

	Public Property NextInterviewQuestionID() As Integer
		Get
			Return mNextInterviewQuestionID
		End Get
		Set(ByVal Value As Integer)
			mNextInterviewQuestionID = Value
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

	Public Property RequireComment() As Boolean
		Get
			Return mRequireComment
		End Get
		Set(ByVal Value As Boolean)
			mRequireComment = Value
		End Set
	End Property

	Public Property Active() As Boolean
		Get
			Return mActive
		End Get
		Set(ByVal Value As Boolean)
			mActive = Value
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

	Public Property NextAction() As String
		Get
			Return mNextAction
		End Get
		Set(ByVal Value As String)
			mNextAction = Value
		End Set
	End Property

	Public Sub New()

	End Sub

	Protected Overrides Sub InitObject()
		MyBase.InitObject()

		' The mapping lists every property above by name, so renaming or adding a property means
		' changing its entry in InterviewAnswerMapping too.
		FieldMappings = Mapping.InterviewAnswerMapping.GetMappings()

		mInterviewID = 0
		mInterviewQuestionID = 0
		mInterviewAnswerID = 0
		mNextInterviewQuestionID = 0
		mInterviewTextID = 0

		mRequireComment = False
		mActive = False
		mSortValue = 0
		mCreateUserID = String.Empty
		mCreateDate = Date.MinValue
		mModifyUserID = String.Empty
		mModifyDate = Date.MinValue


        mNextAction = String.Empty
	End Sub

	Public Overrides Sub Verify()		'override so we can write our own custom validation
	End Sub

End Class 'InterviewAnswer

End Namespace
