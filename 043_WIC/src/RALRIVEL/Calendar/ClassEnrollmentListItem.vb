' Holds one row of a class enrollment list: the class schedule id, the participant's names, state
' WIC and household ids, WIC category and telephone. InitObject attaches
' ClassEnrollmentListItemMapping, loads it into FieldValues, and resets the fields to 0 or empty
' strings. The constructor itself runs only the base constructor.
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports RALRIVEL.Calendar.Mapping


Namespace WIC.Calendar

	Public Class ClassEnrollmentListItem : Inherits BusinessObject


#Region "Constructor"

		Public Sub New()

			MyBase.New()

		End Sub


#End Region

#Region "Public Properties"

		Private mClassScheduleId As Int32
		Public Property ClassScheduleId As Int32
			Get
				Return mClassScheduleId
			End Get
			Set(ByVal Value As Int32)
				mClassScheduleId = Value
			End Set
		End Property

		Private mLastName As String
		Public Property LastName As String
			Get
				Return mLastName
			End Get
			Set(ByVal Value As String)
				mLastName = Value
			End Set
		End Property

		Private mFirstName As String
		Public Property FirstName As String
			Get
				Return mFirstName
			End Get
			Set(ByVal Value As String)
				mFirstName = Value
			End Set
		End Property


		''' <summary>
		''' ClientName is stored apart from FirstName and LastName; nothing here builds it from
		''' them, so each must be set on its own.
		''' </summary>
		Private mClientName As String
		Public Property ClientName As String
			Get
				Return mClientName
			End Get
			Set(ByVal Value As String)
				mClientName = Value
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

		Private mHouseholdId As String
		Public Property HouseholdId As String
			Get
				Return mHouseholdId
			End Get
			Set(ByVal Value As String)
				mHouseholdId = Value
			End Set
		End Property


		Private mWicCategory As String
		Public Property WicCategory As String
			Get
				Return mWicCategory
			End Get
			Set(ByVal Value As String)
				mWicCategory = Value
			End Set
		End Property

		Private mTelephone As String
		Public Property Telephone As String
			Get
				Return mTelephone
			End Get
			Set(ByVal Value As String)
				mTelephone = Value
			End Set
		End Property
#End Region


		#Region "Initialization of Local Fields and Property Bag"

		''' <summary>
		''' Mappings are assigned before FieldValues.Load reads them, and the resets that follow
		''' clear any earlier values.
		''' </summary>
		Protected Overrides Sub InitObject()

			FieldMappings = ClassEnrollmentListItemMapping.GetMappings

			Me.FieldValues.Load(FieldMappings)

            mClassScheduleId = 0
            mLastName = ""
            mFirstName = ""
            mClientName = ""
			mStateWicId = ""
			mHouseholdId = ""
			mWicCategory = ""
			mTelephone = ""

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
