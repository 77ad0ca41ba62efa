' Holds one scheduled class: id, agency, clinic, appointment resource, class type, date, time,
' duration, language, seat counts, a resource column, and create/modify audit values. Two display
' strings, ClassTypeIdDisplay and ClassDateDisplay, sit beside the values they describe and are
' set on their own. The constructor calls InitObject, which loads ClassScheduleMapping into
' FieldValues and resets the fields to 0, empty strings or Date.MinValue. Verify adds no checks.
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports RALRIVEL.Calendar.Mapping


Namespace WIC.Calendar

    Public Class ClassSchedule : Inherits BusinessObject

#Region "Public Properties"

		Private mClassScheduleId As Int32
		Public Property ClassScheduleId() As Int32
			Get
				Return mClassScheduleId
			End Get
			Set(ByVal Value As Int32)
				mClassScheduleId = Value
			End Set
		End Property


		Private mAgencyId As String
		Public Property AgencyId() As String
			Get
				Return mAgencyId
			End Get
			Set(ByVal Value As String)
				mAgencyId = Value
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


		Private mAppointmentResourceId As Int32
		Public Property AppointmentResourceId() As Int32
			Get
				Return mAppointmentResourceId
			End Get
			Set(ByVal Value As Int32)
				mAppointmentResourceId = Value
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


		''' <summary>
		''' Nothing in this class fills ClassTypeIdDisplay from ClassTypeId, so both must be set,
		''' and they can disagree.
		''' </summary>
		Private mClassTypeIdDisplay As String
		Public Property ClassTypeIdDisplay() As String
			Get
				Return mClassTypeIdDisplay
			End Get
			Set(ByVal Value As String)
				mClassTypeIdDisplay = Value
			End Set
		End Property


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
		''' ClassDateDisplay is likewise not derived from ClassDate.
		''' </summary>
		Private mClassDateDisplay As String
		Public Property ClassDateDisplay() As String
			Get
				Return mClassDateDisplay
			End Get
			Set(ByVal Value As String)
				mClassDateDisplay = Value
			End Set
		End Property


		Private mClassTime As String
		Public Property ClassTime() As String
			Get
				Return mClassTime
			End Get
			Set(ByVal Value As String)
				mClassTime = Value
			End Set
		End Property


		''' <summary>
		''' Duration is a bare Int32 starting at 0; no unit is applied here.
		''' </summary>
		Private mDuration As Int32
		Public Property Duration() As Int32
			Get
				Return mDuration
			End Get
			Set(ByVal Value As Int32)
				mDuration = Value
			End Set
		End Property


		Private mLanguage As String
		Public Property Language() As String
			Get
				Return mLanguage
			End Get
			Set(ByVal Value As String)
				mLanguage = Value
			End Set
		End Property


		''' <summary>
		''' SeatAvailable and SeatFilled are stored separately, and neither is computed from the
		''' other in this class.
		''' </summary>
		Private mSeatAvailable As Int32
		Public Property SeatAvailable() As Int32
			Get
				Return mSeatAvailable
			End Get
			Set(ByVal Value As Int32)
				mSeatAvailable = Value
			End Set
		End Property


		Private mSeatFilled As Int32
		Public Property SeatFilled() As Int32
			Get
				Return mSeatFilled
			End Get
			Set(ByVal Value As Int32)
				mSeatFilled = Value
			End Set
		End Property


		Private mResourceColumn As Int32
		Public Property ResourceColumn() As Int32
			Get
				Return mResourceColumn
			End Get
			Set(ByVal Value As Int32)
				mResourceColumn = Value
			End Set
		End Property


		Private mCreateUserId As String
		Public Property CreateUserId() As String
			Get
				Return mCreateUserId
			End Get
			Set(ByVal Value As String)
				mCreateUserId = Value
			End Set
		End Property


		Private mCreateDate As Date = Date.MinValue
		Public Property CreateDate() As Date
			Get
				Return mCreateDate
			End Get
			Set(ByVal Value As Date)
				mCreateDate = Value
			End Set
		End Property


		Private mModifyUserId As String
		Public Property ModifyUserId() As String
			Get
				Return mModifyUserId
			End Get
            Set(ByVal Value As String)
                mModifyUserId = Value
            End Set
        End Property

        Private mModifyDate As Date = Date.MinValue
        Public Property ModifyDate() As Date
            Get
                Return mModifyDate
            End Get
            Set(ByVal Value As Date)
                mModifyDate = Value
            End Set
        End Property

#End Region


#Region "Constructor"

		''' <summary>
		''' InitObject runs right after the base constructor, so mappings and defaults are in place
		''' before the object is returned.
		''' </summary>
		Public Sub New()

			MyBase.New()
			InitObject()

		End Sub

#End Region


#Region "Initialization of Local Fields and Property Bag"

		''' <summary>
		''' FieldMappings must be set before FieldValues.Load, which reads them. The resets that
		''' follow clear values from any earlier use.
		''' </summary>
		Protected Overrides Sub InitObject()

			FieldMappings = ClassScheduleMapping.GetMappings

			Me.FieldValues.Load(FieldMappings)

            mClassScheduleId = 0
			mAgencyId = ""
			mClinicId = ""
			mAppointmentResourceId = 0
			mClassTypeId = 0
			mClassTypeIdDisplay = ""
			mClassDate = Date.MinValue
			mClassDateDisplay = ""
			mClassTime = ""
			mDuration = 0
			mLanguage = ""
			mSeatAvailable = 0
			mSeatFilled = 0
			mResourceColumn = 0
			mCreateUserId = ""
			mCreateDate = Date.MinValue
			mModifyUserId = ""
			mModifyDate = Date.MinValue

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
