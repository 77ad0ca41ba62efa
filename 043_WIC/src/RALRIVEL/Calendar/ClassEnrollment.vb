' Holds one enrollment of a participant in a scheduled class. It carries enrollment and class
' schedule ids, participant and household ids, notice flags, kept and confirmed status, follow-up
' details, and create/modify audit values. The constructor calls InitObject itself, which takes
' the mappings from ClassEnrollmentMapping, loads them into FieldValues, and resets each field, so
' a new object starts with zeros, empty strings, False and Date.MinValue. Verify adds no checks.
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports RALRIVEL.Calendar.Mapping


Namespace WIC.Calendar

	Public Class ClassEnrollment : Inherits BusinessObject

		#Region "Public Properties"

		''' <summary>
		''' EnrollmentId starts at 0, the same value InitObject puts back, so 0 can't be told apart
		''' from an id that was never set.
		''' </summary>
		Private mEnrollmentId As Int32
		Public Property EnrollmentId As Int32
			Get
				Return mEnrollmentId
			End Get
			Set(ByVal Value As Int32)
				mEnrollmentId = Value
			End Set
		End Property			

		Private mStateWicId As String
		Public Property StateWicId As String
			Get
				Return mStateWicId
			End Get
			Set(ByVal Value As String)
				mStateWicId = Value
			End Set
		End Property			

		Private mClassScheduleId As Int32
		Public Property ClassScheduleId As Int32
			Get
				Return mClassScheduleId
			End Get
			Set(ByVal Value As Int32)
				mClassScheduleId = Value
			End Set
		End Property			

		Private mHouseholdId As String
		Public Property HouseholdId As String
			Get
				Return mHouseholdId
			End Get
			Set(ByVal Value As String)
				mHouseholdId = Value
			End Set
		End Property			

		''' <summary>
		''' IsQueuedNotice, IsEnrollmentKept and IsMissedNoticeProduced start False and change only
		''' through their setters; no flag here is derived from another.
		''' </summary>
		Private mIsQueuedNotice As Boolean
		Public Property IsQueuedNotice As Boolean
			Get
				Return mIsQueuedNotice
			End Get
			Set(ByVal Value As Boolean)
				mIsQueuedNotice = Value
			End Set
		End Property			

		Private mIsEnrollmentKept As Boolean
		Public Property IsEnrollmentKept As Boolean
			Get
				Return mIsEnrollmentKept
			End Get
			Set(ByVal Value As Boolean)
				mIsEnrollmentKept = Value
			End Set
		End Property			

		Private mIsMissedNoticeProduced As Boolean
		Public Property IsMissedNoticeProduced As Boolean
			Get
				Return mIsMissedNoticeProduced
			End Get
			Set(ByVal Value As Boolean)
				mIsMissedNoticeProduced = Value
			End Set
		End Property			

		Private mCreateUserId As String
		Public Property CreateUserId As String
			Get
				Return mCreateUserId
			End Get
			Set(ByVal Value As String)
				mCreateUserId = Value
			End Set
		End Property			

		''' <summary>
		''' The date fields start at Date.MinValue here and again in InitObject, so a MinValue check
		''' tells whether a date was ever assigned.
		''' </summary>
		Private mCreateDate As Date = Date.MinValue
		Public Property CreateDate As Date
			Get
				Return mCreateDate
			End Get
			Set(ByVal Value As Date)
				mCreateDate = Value
			End Set
		End Property			

		Private mModifyUserId As String
		Public Property ModifyUserId As String
			Get
				Return mModifyUserId
			End Get
			Set(ByVal Value As String)
				mModifyUserId = Value
			End Set
		End Property			

		Private mModifyDate As Date = Date.MinValue
		Public Property ModifyDate As Date
			Get
				Return mModifyDate
			End Get
			Set(ByVal Value As Date)
				mModifyDate = Value
			End Set
		End Property			

		''' <summary>
		''' FollowupDate, FollowupComments and FollowupCompleted are independent; setting one leaves
		''' the others unchanged.
		''' </summary>
		Private mFollowupDate As Date = Date.MinValue
		Public Property FollowupDate As Date
			Get
				Return mFollowupDate
			End Get
			Set(ByVal Value As Date)
				mFollowupDate = Value
			End Set
		End Property			

		Private mFollowupComments As String
		Public Property FollowupComments As String
			Get
				Return mFollowupComments
			End Get
			Set(ByVal Value As String)
				mFollowupComments = Value
			End Set
		End Property			

		Private mFollowupCompleted As Boolean
		Public Property FollowupCompleted As Boolean
			Get
				Return mFollowupCompleted
			End Get
			Set(ByVal Value As Boolean)
				mFollowupCompleted = Value
			End Set
		End Property			

        ''' <summary>
        ''' ConfirmedDate, ConfirmedComments and IsConfirmed are likewise independent and are reset
        ''' by InitObject along with the rest.
        ''' </summary>
        Private mConfirmedDate As Date = Date.MinValue
        Public Property ConfirmedDate As Date
            Get
                Return mConfirmedDate
            End Get
            Set(ByVal Value As Date)
                mConfirmedDate = Value
            End Set
        End Property

        Private mConfirmedComments As String
        Public Property ConfirmedComments As String
            Get
                Return mConfirmedComments
            End Get
            Set(ByVal Value As String)
                mConfirmedComments = Value
            End Set
        End Property

        Private mIsConfirmed As Boolean
        Public Property IsConfirmed As Boolean
            Get
                Return mIsConfirmed
            End Get
            Set(ByVal Value As Boolean)
                mIsConfirmed = Value
            End Set
        End Property




#End Region

#Region "Constructor"

        ''' <summary>
        ''' InitObject runs right after the base constructor, so the mappings and field defaults are
        ''' in place before the new object is returned.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            InitObject()

        End Sub

#End Region


#Region "Initialization of Local Fields and Property Bag"

        ''' <summary>
        ''' Assigns FieldMappings before FieldValues.Load reads them, then resets the backing
        ''' fields. Calling it again clears any values set earlier.
        ''' </summary>
        Protected Overrides Sub InitObject()

            FieldMappings = ClassEnrollmentMapping.GetMappings

            Me.FieldValues.Load(FieldMappings)

            mEnrollmentId = 0
            mStateWicId = ""
            mClassScheduleId = 0
            mHouseholdId = ""
            mIsQueuedNotice = False
            mIsEnrollmentKept = False
            mIsMissedNoticeProduced = False
            mCreateUserId = ""
            mCreateDate = Date.MinValue
            mModifyUserId = ""
            mModifyDate = Date.MinValue
            mFollowupDate = Date.MinValue
            mFollowupComments = ""
            mFollowupCompleted = False
            mIsConfirmed = False
            mConfirmedComments = ""
            mConfirmedDate = Date.MinValue

        End Sub

#End Region

#Region "Public Miscellaneous Functions"


        ''' <summary>
        ''' Empty override: no validation.
        ''' </summary>
        Public Overrides Sub Verify()

        End Sub

#End Region


#Region "Data Methods"

#End Region

	End Class

End Namespace
