' Holds one access level record as a BPDS business object: an integer id, a description, and who
' created and last modified it and when. AccessLevels is a collection of these that you index by
' position. The constructor runs InitObject, which attaches the AccessLevelMapping field mappings,
' loads FieldValues from them, and then resets every member to an empty default.
Imports System
Imports DRALENIA.BPDS

Namespace WIC.Security

	Public Class AccessLevel
		Inherits DRALENIA.BPDS.BusinessObject

		Private mAccessLevelId As Int32
		Private mDescription As String
		Private mCreateUserId As String
		Private mCreateDate As DateTime
		Private mModifyUserId As String
		Private mModifyDate As DateTime

		Property AccessLevelId() As Int32
			Get
				AccessLevelId = mAccessLevelId
			End Get
			Set(ByVal Value As Int32)
				mAccessLevelId = Value
			End Set
		End Property

		Property Description() As String
			Get
				Description = mDescription
			End Get
			Set(ByVal Value As String)
				mDescription = Value
			End Set
		End Property

		Property CreateUserId() As String
			Get
				CreateUserId = mCreateUserId
			End Get
			Set(ByVal Value As String)
				mCreateUserId = Value
			End Set
		End Property

		Property CreateDate() As DateTime
			Get
				CreateDate = mCreateDate
			End Get
			Set(ByVal Value As DateTime)
				mCreateDate = Value
			End Set
		End Property

		Property ModifyUserId() As String
			Get
				ModifyUserId = mModifyUserId
			End Get
			Set(ByVal Value As String)
				mModifyUserId = Value
			End Set
		End Property

		Property ModifyDate() As DateTime
			Get
				ModifyDate = mModifyDate
			End Get
			Set(ByVal Value As DateTime)
				mModifyDate = Value
			End Set
		End Property

		Public Sub New()
			MyBase.New()
			Me.InitObject()
		End Sub

		Protected Overrides Sub InitObject()
			' The mappings must be assigned first, because the next line loads FieldValues from
			' exactly this set.
			Me.FieldMappings = Mapping.AccessLevelMapping.GetMappings()
			Me.FieldValues.Load(Me.FieldMappings)

			mAccessLevelId = 0
			mDescription = String.Empty
			mCreateUserId = ""
			' Date.MinValue marks a date that was never assigned, so callers can compare against
			' it to tell whether one was set.
			mCreateDate = Date.MinValue
			mModifyUserId = ""
			mModifyDate = Date.MinValue

		End Sub

		Public Overrides Sub Verify()

		End Sub

	End Class

	Public Class AccessLevels
		Inherits DRALENIA.BPDS.BusinessObjectCollection

		Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As Security.AccessLevel
			Get
				' CType throws InvalidCastException if the element at that index is not an
				' AccessLevel.
				Return CType(MyBase.Item(index), Security.AccessLevel)
			End Get
		End Property

	End Class

End Namespace
