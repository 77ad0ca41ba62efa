' Holds one customer record: id, name, type, a state identifier, a counselor id, the id exposed as
' NonWicWomanId, and create and modify audit stamps. New calls the base constructor and then
' InitObject. InitObject binds CustomerMapping's field mappings and resets every field, so numbers
' read zero, strings empty and dates Date.MinValue.
Imports DRALENIA.BPDS
Imports RALRIVEL.Inventory.Mapping

Namespace WIC.Inventory
	Public Class Customer
		Inherits BusinessObject

#Region "Member Variables"

		Private mCustomerId As Int32
		Private mName As String
		Private mType As String
		Private mStatewicId As String
		Private mBfcounselorId As Int32
		''' <summary>
		''' Exposed through the NonWicWomanId property. The field and property names differ, so
		''' search for both when tracing this value.
		''' </summary>
		Private mNonRalrivelWomanId As Int32
		Private mModifyUserId As String
		''' <summary>
		''' The audit fields are plain stored values. Nothing in this class stamps them when other
		''' properties change.
		''' </summary>
		Private mCreateDate As Date
		Private mCreateUserId As String
		Private mModifyDate As Date


#End Region

#Region "Properties"

		Public Property CustomerId() As Int32
			Get
				Return mCustomerId
			End Get
			Set(ByVal Value As Int32)
				mCustomerId = Value
			End Set
		End Property

		Public Property Name() As String
			Get
				Return mName
			End Get
			Set(ByVal Value As String)
				mName = Value
			End Set
		End Property

		Public Property Type() As String
			Get
				Return mType
			End Get
			Set(ByVal Value As String)
				mType = Value
			End Set
		End Property

		Public Property StatewicId() As String
			Get
				Return mStatewicId
			End Get
			Set(ByVal Value As String)
				mStatewicId = Value
			End Set
		End Property

		Public Property BfcounselorId() As Int32
			Get
				Return mBfcounselorId
			End Get
			Set(ByVal Value As Int32)
				mBfcounselorId = Value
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

		Public Property CreateDate() As Date
			Get
				Return mCreateDate
			End Get
			Set(ByVal Value As Date)
				mCreateDate = Value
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

		Public Property ModifyDate() As Date
			Get
				Return mModifyDate
			End Get
			Set(ByVal Value As Date)
				mModifyDate = Value
			End Set
		End Property

		Public Property NonWicWomanId() As Int32
			Get
				Return mNonRalrivelWomanId
			End Get
			Set(ByVal Value As Int32)
				mNonRalrivelWomanId = Value
			End Set
		End Property


#End Region

#Region "Constructor"

		Public Sub New()
			MyBase.New()
			InitObject()

		End Sub

#End Region

#Region "Methods"


		''' <summary>
		''' FieldMappings is assigned first because FieldValues.Load is handed it as its argument.
		''' </summary>
		Protected Overrides Sub InitObject()
			FieldMappings = CustomerMapping.GetMappings()
			FieldValues.Load(FieldMappings)
			mCustomerId = 0
			mName = ""
			mType = ""
			mStatewicId = ""
			mBfcounselorId = 0
			mNonRalrivelWomanId = 0
			mModifyUserId = ""
			' Date.MinValue stands in for an unset date because a Date cannot be Nothing.
			mCreateDate = Date.MinValue
			mCreateUserId = ""
			mModifyDate = Date.MinValue
		End Sub

		Public Overrides Sub Verify()

		End Sub

#End Region

	End Class


End Namespace
