' Business object for one interview row, holding its ID, type code and audit fields. InitObject
' attaches the column mappings from InterviewMapping and resets every field to zero, empty text or
' Date.MinValue. The property names here must match the names listed in that mapping.
Namespace WIC.Common
<Serializable()> _
Public Class Interview
	Inherits DRALENIA.BPDS.BusinessObject

	Private mInterviewID As Integer
	Private mInterviewType As String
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

	Public Property InterviewType() As String
		Get
			Return mInterviewType
		End Get
		Set(ByVal Value As String)
			mInterviewType = Value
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
		' Base setup runs first, so the mappings and defaults set below are the values left after
		' initialisation.
		MyBase.InitObject()

		FieldMappings = Mapping.InterviewMapping.GetMappings()

		mInterviewID = 0
		mInterviewType = String.Empty
		mCreateUserID = String.Empty
		mCreateDate = Date.MinValue
		mModifyUserID = String.Empty
		mModifyDate = Date.MinValue
	End Sub

	Public Overrides Sub Verify()		'override so we can write our own custom validation
	End Sub

End Class
End Namespace
