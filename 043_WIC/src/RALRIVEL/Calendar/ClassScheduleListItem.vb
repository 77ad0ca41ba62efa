' Holds one row of a class schedule list. It carries schedule and enrollment ids, agency, clinic,
' household, state WIC id and member name; the class date, two time strings, topic, resource,
' language and duration; seat counts; class type and appointment resource ids; and a preferred
' language. Public constants give the names of several properties as strings. The constructor
' calls InitObject, which loads ClassScheduleListItemMapping into FieldValues and resets the
' backing fields.
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports RALRIVEL.Calendar.Mapping


Namespace WIC.Calendar

	Public Class ClassScheduleListItem : Inherits BusinessObject
		''' <summary>
		''' Each constant's value is exactly the name of a property declared below, so renaming one
		''' of those properties means changing its constant too.
		''' </summary>
		Public Const AgencyIdPropertyName As String = "AgencyId"
		Public Const ClinicIdPropertyName As String = "ClinicId"
		Public Const ClassDatePropertyName As String = "ClassDate"
		Public Const HouseholdIdPropertyName As String = "HouseholdId"
		Public Const EnrollmentIdPropertyName As String = "EnrollmentId"
		Public Const AppointmentResourceIdPropertyName As String = "AppointmentResourceId"
		Public Const ClassTypeIdPropertyName As String = "ClassTypeId"

		#Region "Public Properties"

		Private mStateWicId As String
		Public Property StateWicId As String
			Get
				Return mStateWicId
			End Get
			Set(ByVal value As String)
				mStateWicId = value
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

		Private mEnrollmentId As Int32
		Public Property EnrollmentId As Int32
			Get
				Return mEnrollmentId
			End Get
			Set(ByVal Value As Int32)
				mEnrollmentId = Value
			End Set
		End Property			

		Private mAgencyId As String
		Public Property AgencyId As String
			Get
				Return mAgencyId
			End Get
			Set(ByVal Value As String)
				mAgencyId = Value
			End Set
		End Property			

		Private mClinicId As String
		Public Property ClinicId As String
			Get
				Return mClinicId
			End Get
			Set(ByVal Value As String)
				mClinicId = Value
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

		Private mMemberName As String
		Public Property MemberName As String
			Get
				Return mMemberName
			End Get
			Set(ByVal Value As String)
				mMemberName = Value
			End Set
		End Property			

		''' <summary>
		''' ClassDate starts at Date.MinValue here and again after InitObject, which marks a date
		''' not yet set.
		''' </summary>
		Private mClassDate As Date = Date.MinValue
		Public Property ClassDate As Date
			Get
				Return mClassDate
			End Get
			Set(ByVal Value As Date)
				mClassDate = Value
			End Set
		End Property			

		''' <summary>
		''' ClassTime and Time are two separate strings, both reset to empty in InitObject; neither
		''' is filled from the other.
		''' </summary>
		Private mClassTime As String
		Public Property ClassTime As String
			Get
				Return mClassTime
			End Get
			Set(ByVal Value As String)
				mClassTime = Value
			End Set
		End Property			

		Private mClassTopic As String
		Public Property ClassTopic As String
			Get
				Return mClassTopic
			End Get
			Set(ByVal Value As String)
				mClassTopic = Value
			End Set
		End Property			

		Private mResourceName As String
		Public Property ResourceName As String
			Get
				Return mResourceName
			End Get
			Set(ByVal Value As String)
				mResourceName = Value
			End Set
		End Property			

		''' <summary>
		''' Language and LanguagePreferred are separate values; nothing in this class compares them.
		''' </summary>
		Private mLanguage As String
		Public Property Language As String
			Get
				Return mLanguage
			End Get
			Set(ByVal Value As String)
				mLanguage = Value
			End Set
		End Property			

		Private mDuration As Int32
		Public Property Duration As Int32
			Get
				Return mDuration
			End Get
			Set(ByVal Value As Int32)
				mDuration = Value
			End Set
		End Property			

		Private mTime As String
		Public Property Time As String
			Get
				Return mTime
			End Get
			Set(ByVal Value As String)
				mTime = Value
			End Set
		End Property			

		''' <summary>
		''' SeatAvailable and SeatsFilled are independent counts. The property here is SeatsFilled,
		''' while ClassSchedule names its counterpart SeatFilled.
		''' </summary>
		Private mSeatAvailable As Int32
		Public Property SeatAvailable As Int32
			Get
				Return mSeatAvailable
			End Get
			Set(ByVal Value As Int32)
				mSeatAvailable = Value
			End Set
		End Property			

		Private mSeatsFilled As Int32
		Public Property SeatsFilled As Int32
			Get
				Return mSeatsFilled
			End Get
			Set(ByVal Value As Int32)
				mSeatsFilled = Value
			End Set
		End Property

        Private mClassTypeId As Int32
        Public Property ClassTypeId As Int32
            Get
                Return mClassTypeId
            End Get
            Set(ByVal Value As Int32)
                mClassTypeId = Value
            End Set
        End Property

        Private mAppointmentResourceId As Int32
        Public Property AppointmentResourceId As Int32
            Get
                Return mAppointmentResourceId
            End Get
            Set(ByVal Value As Int32)
                mAppointmentResourceId = Value
            End Set
        End Property

        Private mLanguagePreferred As String
        Public Property LanguagePreferred As String
            Get
                Return mLanguagePreferred
            End Get
            Set(ByVal Value As String)
                mLanguagePreferred = Value
            End Set
        End Property


		#End Region


        #Region "Constructor"

        ''' <summary>
        ''' InitObject runs right after the base constructor, so mappings and defaults are set
        ''' before the object is returned.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            InitObject()

        End Sub

        ''' <summary>
        ''' Mappings are assigned before FieldValues.Load reads them. The resets then set the
        ''' schedule and enrollment ids, duration and seat counts to 0, the text fields to empty,
        ''' and the date to Date.MinValue.
        ''' </summary>
        Protected Overrides Sub InitObject()

            FieldMappings = ClassScheduleListItemMapping.GetMappings

            Me.FieldValues.Load(FieldMappings)

            mClassScheduleId = 0
            mEnrollmentId = 0
            mAgencyId = ""
            mClinicId = ""
            mHouseholdId = ""
            mMemberName = ""
            mClassDate = Date.MinValue
            mClassTime = ""
            mTime = ""
            mClassTopic = ""
            mResourceName = ""
            mLanguage = ""
            mDuration = 0
            mSeatAvailable = 0
            mSeatsFilled = 0
            mStateWicId = ""
            mLanguagePreferred = ""

        End Sub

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
