' Holds one row of a class attendance list: agency, clinic, class date and time, class type,
' topic, appointment resource, and the member with an enrollment-kept value. The values live in
' backing fields behind plain properties. InitObject attaches the mappings from
' ClassAttendanceListItemMapping, loads them into FieldValues, and then resets each field to an
' empty string, zero or Date.MinValue. Verify adds no checks of its own.
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports RALRIVEL.Calendar.Mapping


Namespace WIC.Calendar

    Public Class ClassAttendanceListItem : Inherits BusinessObject


#Region "Constructor"

		''' <summary>
		''' Runs only the base constructor; this class's own code does not call InitObject.
		''' </summary>
		Public Sub New()
			MyBase.New()
		End Sub

#End Region

#Region "Public Properties"

		Private mAgencyId As String
		Public Property AgencyId() As String
			Get
				Return mAgencyId
			End Get
			Set(ByVal Value As String)
				mAgencyId = Value
			End Set
		End Property


		Private mAgencyName As String
		Public Property AgencyName() As String
			Get
				Return mAgencyName
			End Get
			Set(ByVal Value As String)
				mAgencyName = Value
			End Set
		End Property


		Private mClinicId As String
		Public Property ClinicId() As String
			Get
				Return mClinicId
			End Get
			Set(ByVal Value As String)
				mClinicId = Value
			End Set
		End Property


		Private mClinicname As String
		Public Property Clinicname() As String
			Get
				Return mClinicname
			End Get
			Set(ByVal Value As String)
				mClinicname = Value
			End Set
		End Property


		''' <summary>
		''' Date.MinValue is the starting value for an unset class date, both here and after
		''' InitObject, so comparing against it tells whether a date was ever assigned.
		''' </summary>
		Private mClassDate As Date = Date.MinValue
		Public Property ClassDate() As Date
			Get
				Return mClassDate
			End Get
			Set(ByVal Value As Date)
				mClassDate = Value
			End Set
		End Property


		''' <summary>
		''' ClassTime is kept as text apart from ClassDate; nothing in this class combines the two.
		''' </summary>
		Private mClassTime As String
		Public Property ClassTime() As String
			Get
				Return mClassTime
			End Get
			Set(ByVal Value As String)
				mClassTime = Value
			End Set
		End Property


		Private mClassTypeId As Int32
		Public Property ClassTypeId() As Int32
			Get
				Return mClassTypeId
			End Get
			Set(ByVal Value As Int32)
				mClassTypeId = Value
			End Set
		End Property


		Private mTopic As String
		Public Property Topic() As String
			Get
				Return mTopic
			End Get
			Set(ByVal Value As String)
				mTopic = Value
			End Set
		End Property


		Private mAppointmentResourceId As Int32
		Public Property AppointmentResourceId() As Int32
			Get
				Return mAppointmentResourceId
			End Get
			Set(ByVal Value As Int32)
				mAppointmentResourceId = Value
			End Set
		End Property


		Private mResourceName As String
		Public Property ResourceName() As String
			Get
				Return mResourceName
			End Get
			Set(ByVal Value As String)
				mResourceName = Value
			End Set
		End Property


		Private mStateWicId As String
		Public Property StateWicId() As String
			Get
				Return mStateWicId
			End Get
			Set(ByVal Value As String)
				mStateWicId = Value
			End Set
		End Property


		Private mMemberName As String
		Public Property MemberName() As String
			Get
				Return mMemberName
			End Get
			Set(ByVal Value As String)
				mMemberName = Value
			End Set
		End Property


		''' <summary>
		''' EnrollmentKept is held as a String rather than a Boolean as in ClassEnrollment, so any
		''' test on it has to compare text.
		''' </summary>
		Private mEnrollmentKept As String
		Public Property EnrollmentKept() As String
			Get
				Return mEnrollmentKept
			End Get
			Set(ByVal Value As String)
				mEnrollmentKept = Value
			End Set
		End Property

#End Region


#Region "Initialization of Local Fields and Property Bag"

		''' <summary>
		''' FieldMappings must be assigned before FieldValues.Load, which reads them. The resets
		''' that follow clear any values left from earlier use of the object.
		''' </summary>
		Protected Overrides Sub InitObject()

			FieldMappings = ClassAttendanceListItemMapping.GetMappings

			Me.FieldValues.Load(FieldMappings)

			mAgencyId = ""
			mAgencyName = ""
			mClinicId = ""
			mClinicname = ""
			mClassDate = Date.MinValue
			mClassTime = ""
			mClassTypeId = 0
			mTopic = ""
			mAppointmentResourceId = 0
			mResourceName = ""
			mStateWicId = ""
			mMemberName = ""
			mEnrollmentKept = ""

		End Sub

#End Region

#Region "Public Miscellaneous Functions"

		''' <summary>
		''' Empty override: this item performs no validation.
		''' </summary>
		Public Overrides Sub Verify()

		End Sub

#End Region


#Region "Data Methods"

#End Region

	End Class


End Namespace
